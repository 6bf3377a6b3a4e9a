<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPictureOptions
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpPicturePath = New System.Windows.Forms.GroupBox()
        Me.cmdPicturePathUserDefined = New System.Windows.Forms.Button()
        Me.lblPicturePathUserDefined = New System.Windows.Forms.Label()
        Me.rbtPicturePathUserDefined = New System.Windows.Forms.RadioButton()
        Me.rbtPicturePathFromModel = New System.Windows.Forms.RadioButton()
        Me.grpPictureName = New System.Windows.Forms.GroupBox()
        Me.chkOverwritePicture = New System.Windows.Forms.CheckBox()
        Me.rbtDateTimeAndPictureName = New System.Windows.Forms.RadioButton()
        Me.cmbPictureFormat = New System.Windows.Forms.ComboBox()
        Me.txtPictureName = New System.Windows.Forms.TextBox()
        Me.rbtPictureNameAndDateTime = New System.Windows.Forms.RadioButton()
        Me.rbtPictureNameOnly = New System.Windows.Forms.RadioButton()
        Me.grpResolution = New System.Windows.Forms.GroupBox()
        Me.cmdAddResolution = New System.Windows.Forms.Button()
        Me.lblPreviewPictureSize = New System.Windows.Forms.Label()
        Me.cmbPreviewSize = New System.Windows.Forms.ComboBox()
        Me.lblRatio = New System.Windows.Forms.Label()
        Me.cmbYPixel = New System.Windows.Forms.ComboBox()
        Me.lblx = New System.Windows.Forms.Label()
        Me.cmbXPixel = New System.Windows.Forms.ComboBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabPictureProperties = New System.Windows.Forms.TabPage()
        Me.tabAddinProperties = New System.Windows.Forms.TabPage()
        Me.grpMisc = New System.Windows.Forms.GroupBox()
        Me.chkShowProgressBar = New System.Windows.Forms.CheckBox()
        Me.lblShowProgressBar = New System.Windows.Forms.Label()
        Me.chkShowRenderFinishMSG = New System.Windows.Forms.CheckBox()
        Me.grpLogFile = New System.Windows.Forms.GroupBox()
        Me.chkLogForRenderToScreen = New System.Windows.Forms.CheckBox()
        Me.chkLogForRenderToFile = New System.Windows.Forms.CheckBox()
        Me.cmdLogFileUserDefinedOpen = New System.Windows.Forms.Button()
        Me.lblLogFileUserDefined = New System.Windows.Forms.Label()
        Me.rbtLogFileUserDefined = New System.Windows.Forms.RadioButton()
        Me.rbtLogFileModelPathAndName = New System.Windows.Forms.RadioButton()
        Me.tabPhotoWorksProperties = New System.Windows.Forms.TabPage()
        Me.cmdLoadPWOptions = New System.Windows.Forms.Button()
        Me.cmdSavePWOptions = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.diaFolderBrowse = New System.Windows.Forms.FolderBrowserDialog()
        Me.diaSaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.diaOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpPicturePath.SuspendLayout()
        Me.grpPictureName.SuspendLayout()
        Me.grpResolution.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.tabPictureProperties.SuspendLayout()
        Me.tabAddinProperties.SuspendLayout()
        Me.grpMisc.SuspendLayout()
        Me.grpLogFile.SuspendLayout()
        Me.tabPhotoWorksProperties.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpPicturePath
        '
        Me.grpPicturePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPicturePath.Controls.Add(Me.cmdPicturePathUserDefined)
        Me.grpPicturePath.Controls.Add(Me.lblPicturePathUserDefined)
        Me.grpPicturePath.Controls.Add(Me.rbtPicturePathUserDefined)
        Me.grpPicturePath.Controls.Add(Me.rbtPicturePathFromModel)
        Me.grpPicturePath.Location = New System.Drawing.Point(7, 8)
        Me.grpPicturePath.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.grpPicturePath.Name = "grpPicturePath"
        Me.grpPicturePath.Padding = New System.Windows.Forms.Padding(4)
        Me.grpPicturePath.Size = New System.Drawing.Size(392, 122)
        Me.grpPicturePath.TabIndex = 0
        Me.grpPicturePath.TabStop = False
        Me.grpPicturePath.Text = "Bildverzeichnis"
        '
        'cmdPicturePathUserDefined
        '
        Me.cmdPicturePathUserDefined.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPicturePathUserDefined.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPicturePathUserDefined.Location = New System.Drawing.Point(315, 51)
        Me.cmdPicturePathUserDefined.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPicturePathUserDefined.Name = "cmdPicturePathUserDefined"
        Me.cmdPicturePathUserDefined.Size = New System.Drawing.Size(67, 26)
        Me.cmdPicturePathUserDefined.TabIndex = 3
        Me.cmdPicturePathUserDefined.Text = "..."
        Me.cmdPicturePathUserDefined.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPicturePathUserDefined.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.cmdPicturePathUserDefined.UseVisualStyleBackColor = True
        '
        'lblPicturePathUserDefined
        '
        Me.lblPicturePathUserDefined.AutoEllipsis = True
        Me.lblPicturePathUserDefined.AutoSize = True
        Me.lblPicturePathUserDefined.Location = New System.Drawing.Point(5, 86)
        Me.lblPicturePathUserDefined.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPicturePathUserDefined.Name = "lblPicturePathUserDefined"
        Me.lblPicturePathUserDefined.Size = New System.Drawing.Size(102, 17)
        Me.lblPicturePathUserDefined.TabIndex = 2
        Me.lblPicturePathUserDefined.Text = "Bildverzeichnis"
        '
        'rbtPicturePathUserDefined
        '
        Me.rbtPicturePathUserDefined.AutoSize = True
        Me.rbtPicturePathUserDefined.Location = New System.Drawing.Point(9, 53)
        Me.rbtPicturePathUserDefined.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtPicturePathUserDefined.Name = "rbtPicturePathUserDefined"
        Me.rbtPicturePathUserDefined.Size = New System.Drawing.Size(133, 21)
        Me.rbtPicturePathUserDefined.TabIndex = 1
        Me.rbtPicturePathUserDefined.TabStop = True
        Me.rbtPicturePathUserDefined.Text = "benutzerdefiniert"
        Me.rbtPicturePathUserDefined.UseVisualStyleBackColor = True
        '
        'rbtPicturePathFromModel
        '
        Me.rbtPicturePathFromModel.AutoSize = True
        Me.rbtPicturePathFromModel.Checked = True
        Me.rbtPicturePathFromModel.Location = New System.Drawing.Point(9, 25)
        Me.rbtPicturePathFromModel.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtPicturePathFromModel.Name = "rbtPicturePathFromModel"
        Me.rbtPicturePathFromModel.Size = New System.Drawing.Size(95, 21)
        Me.rbtPicturePathFromModel.TabIndex = 0
        Me.rbtPicturePathFromModel.TabStop = True
        Me.rbtPicturePathFromModel.Text = "Modellpfad"
        Me.rbtPicturePathFromModel.UseVisualStyleBackColor = True
        '
        'grpPictureName
        '
        Me.grpPictureName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPictureName.Controls.Add(Me.chkOverwritePicture)
        Me.grpPictureName.Controls.Add(Me.rbtDateTimeAndPictureName)
        Me.grpPictureName.Controls.Add(Me.cmbPictureFormat)
        Me.grpPictureName.Controls.Add(Me.txtPictureName)
        Me.grpPictureName.Controls.Add(Me.rbtPictureNameAndDateTime)
        Me.grpPictureName.Controls.Add(Me.rbtPictureNameOnly)
        Me.grpPictureName.Location = New System.Drawing.Point(7, 140)
        Me.grpPictureName.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.grpPictureName.Name = "grpPictureName"
        Me.grpPictureName.Padding = New System.Windows.Forms.Padding(4)
        Me.grpPictureName.Size = New System.Drawing.Size(390, 186)
        Me.grpPictureName.TabIndex = 1
        Me.grpPictureName.TabStop = False
        Me.grpPictureName.Text = "Bildname"
        '
        'chkOverwritePicture
        '
        Me.chkOverwritePicture.AutoSize = True
        Me.chkOverwritePicture.Location = New System.Drawing.Point(9, 142)
        Me.chkOverwritePicture.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOverwritePicture.Name = "chkOverwritePicture"
        Me.chkOverwritePicture.Size = New System.Drawing.Size(126, 21)
        Me.chkOverwritePicture.TabIndex = 5
        Me.chkOverwritePicture.Text = "überschreiben?"
        Me.chkOverwritePicture.UseVisualStyleBackColor = True
        '
        'rbtDateTimeAndPictureName
        '
        Me.rbtDateTimeAndPictureName.AutoSize = True
        Me.rbtDateTimeAndPictureName.Location = New System.Drawing.Point(9, 113)
        Me.rbtDateTimeAndPictureName.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtDateTimeAndPictureName.Name = "rbtDateTimeAndPictureName"
        Me.rbtDateTimeAndPictureName.Size = New System.Drawing.Size(187, 21)
        Me.rbtDateTimeAndPictureName.TabIndex = 4
        Me.rbtDateTimeAndPictureName.TabStop = True
        Me.rbtDateTimeAndPictureName.Text = "Datum / Zeit + Dateiname"
        Me.rbtDateTimeAndPictureName.UseVisualStyleBackColor = True
        '
        'cmbPictureFormat
        '
        Me.cmbPictureFormat.FormattingEnabled = True
        Me.cmbPictureFormat.Location = New System.Drawing.Point(289, 25)
        Me.cmbPictureFormat.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPictureFormat.Name = "cmbPictureFormat"
        Me.cmbPictureFormat.Size = New System.Drawing.Size(93, 24)
        Me.cmbPictureFormat.TabIndex = 1
        '
        'txtPictureName
        '
        Me.txtPictureName.Location = New System.Drawing.Point(9, 25)
        Me.txtPictureName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPictureName.Name = "txtPictureName"
        Me.txtPictureName.Size = New System.Drawing.Size(271, 22)
        Me.txtPictureName.TabIndex = 0
        '
        'rbtPictureNameAndDateTime
        '
        Me.rbtPictureNameAndDateTime.AutoSize = True
        Me.rbtPictureNameAndDateTime.Checked = True
        Me.rbtPictureNameAndDateTime.Location = New System.Drawing.Point(8, 85)
        Me.rbtPictureNameAndDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtPictureNameAndDateTime.Name = "rbtPictureNameAndDateTime"
        Me.rbtPictureNameAndDateTime.Size = New System.Drawing.Size(187, 21)
        Me.rbtPictureNameAndDateTime.TabIndex = 3
        Me.rbtPictureNameAndDateTime.TabStop = True
        Me.rbtPictureNameAndDateTime.Text = "Dateiname + Datum / Zeit"
        Me.rbtPictureNameAndDateTime.UseVisualStyleBackColor = True
        '
        'rbtPictureNameOnly
        '
        Me.rbtPictureNameOnly.AutoSize = True
        Me.rbtPictureNameOnly.Location = New System.Drawing.Point(9, 57)
        Me.rbtPictureNameOnly.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtPictureNameOnly.Name = "rbtPictureNameOnly"
        Me.rbtPictureNameOnly.Size = New System.Drawing.Size(94, 21)
        Me.rbtPictureNameOnly.TabIndex = 2
        Me.rbtPictureNameOnly.TabStop = True
        Me.rbtPictureNameOnly.Text = "Dateiname"
        Me.rbtPictureNameOnly.UseVisualStyleBackColor = True
        '
        'grpResolution
        '
        Me.grpResolution.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpResolution.Controls.Add(Me.cmdAddResolution)
        Me.grpResolution.Controls.Add(Me.lblPreviewPictureSize)
        Me.grpResolution.Controls.Add(Me.cmbPreviewSize)
        Me.grpResolution.Controls.Add(Me.lblRatio)
        Me.grpResolution.Controls.Add(Me.cmbYPixel)
        Me.grpResolution.Controls.Add(Me.lblx)
        Me.grpResolution.Controls.Add(Me.cmbXPixel)
        Me.grpResolution.Location = New System.Drawing.Point(7, 336)
        Me.grpResolution.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.grpResolution.Name = "grpResolution"
        Me.grpResolution.Padding = New System.Windows.Forms.Padding(4)
        Me.grpResolution.Size = New System.Drawing.Size(390, 149)
        Me.grpResolution.TabIndex = 2
        Me.grpResolution.TabStop = False
        Me.grpResolution.Text = "Auflösung"
        '
        'cmdAddResolution
        '
        Me.cmdAddResolution.AutoSize = True
        Me.cmdAddResolution.Location = New System.Drawing.Point(9, 95)
        Me.cmdAddResolution.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmdAddResolution.Name = "cmdAddResolution"
        Me.cmdAddResolution.Size = New System.Drawing.Size(207, 33)
        Me.cmdAddResolution.TabIndex = 3
        Me.cmdAddResolution.Text = "Auflösung hinzufügen"
        Me.cmdAddResolution.UseVisualStyleBackColor = True
        '
        'lblPreviewPictureSize
        '
        Me.lblPreviewPictureSize.AutoSize = True
        Me.lblPreviewPictureSize.Location = New System.Drawing.Point(139, 68)
        Me.lblPreviewPictureSize.Name = "lblPreviewPictureSize"
        Me.lblPreviewPictureSize.Size = New System.Drawing.Size(161, 17)
        Me.lblPreviewPictureSize.TabIndex = 12
        Me.lblPreviewPictureSize.Text = "max. Vorschaubildgröße"
        '
        'cmbPreviewSize
        '
        Me.cmbPreviewSize.FormattingEnabled = True
        Me.cmbPreviewSize.Location = New System.Drawing.Point(9, 65)
        Me.cmbPreviewSize.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbPreviewSize.Name = "cmbPreviewSize"
        Me.cmbPreviewSize.Size = New System.Drawing.Size(123, 24)
        Me.cmbPreviewSize.Sorted = True
        Me.cmbPreviewSize.TabIndex = 2
        '
        'lblRatio
        '
        Me.lblRatio.AutoSize = True
        Me.lblRatio.Location = New System.Drawing.Point(313, 33)
        Me.lblRatio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRatio.Name = "lblRatio"
        Me.lblRatio.Size = New System.Drawing.Size(27, 17)
        Me.lblRatio.TabIndex = 10
        Me.lblRatio.Text = "h:v"
        '
        'cmbYPixel
        '
        Me.cmbYPixel.FormattingEnabled = True
        Me.cmbYPixel.Location = New System.Drawing.Point(165, 23)
        Me.cmbYPixel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbYPixel.Name = "cmbYPixel"
        Me.cmbYPixel.Size = New System.Drawing.Size(123, 24)
        Me.cmbYPixel.Sorted = True
        Me.cmbYPixel.TabIndex = 1
        '
        'lblx
        '
        Me.lblx.AutoSize = True
        Me.lblx.Location = New System.Drawing.Point(139, 27)
        Me.lblx.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblx.Name = "lblx"
        Me.lblx.Size = New System.Drawing.Size(17, 17)
        Me.lblx.TabIndex = 8
        Me.lblx.Text = "X"
        '
        'cmbXPixel
        '
        Me.cmbXPixel.FormattingEnabled = True
        Me.cmbXPixel.Location = New System.Drawing.Point(9, 23)
        Me.cmbXPixel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbXPixel.Name = "cmbXPixel"
        Me.cmbXPixel.Size = New System.Drawing.Size(123, 24)
        Me.cmbXPixel.Sorted = True
        Me.cmbXPixel.TabIndex = 0
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(218, 553)
        Me.cmdOk.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(100, 28)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(326, 553)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 28)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'tabs
        '
        Me.tabs.Controls.Add(Me.tabPictureProperties)
        Me.tabs.Controls.Add(Me.tabAddinProperties)
        Me.tabs.Controls.Add(Me.tabPhotoWorksProperties)
        Me.tabs.Location = New System.Drawing.Point(12, 12)
        Me.tabs.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(415, 524)
        Me.tabs.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabs.TabIndex = 0
        '
        'tabPictureProperties
        '
        Me.tabPictureProperties.Controls.Add(Me.grpPicturePath)
        Me.tabPictureProperties.Controls.Add(Me.grpPictureName)
        Me.tabPictureProperties.Controls.Add(Me.grpResolution)
        Me.tabPictureProperties.Location = New System.Drawing.Point(4, 25)
        Me.tabPictureProperties.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabPictureProperties.Name = "tabPictureProperties"
        Me.tabPictureProperties.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabPictureProperties.Size = New System.Drawing.Size(407, 495)
        Me.tabPictureProperties.TabIndex = 0
        Me.tabPictureProperties.Text = "Bildeigenschaften"
        Me.tabPictureProperties.UseVisualStyleBackColor = True
        '
        'tabAddinProperties
        '
        Me.tabAddinProperties.Controls.Add(Me.grpMisc)
        Me.tabAddinProperties.Controls.Add(Me.grpLogFile)
        Me.tabAddinProperties.Location = New System.Drawing.Point(4, 25)
        Me.tabAddinProperties.Name = "tabAddinProperties"
        Me.tabAddinProperties.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAddinProperties.Size = New System.Drawing.Size(407, 495)
        Me.tabAddinProperties.TabIndex = 2
        Me.tabAddinProperties.Text = "TPicMan Einstellungen"
        Me.tabAddinProperties.UseVisualStyleBackColor = True
        '
        'grpMisc
        '
        Me.grpMisc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMisc.AutoSize = True
        Me.grpMisc.Controls.Add(Me.chkShowProgressBar)
        Me.grpMisc.Controls.Add(Me.lblShowProgressBar)
        Me.grpMisc.Controls.Add(Me.chkShowRenderFinishMSG)
        Me.grpMisc.Location = New System.Drawing.Point(7, 172)
        Me.grpMisc.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMisc.Name = "grpMisc"
        Me.grpMisc.Size = New System.Drawing.Size(390, 260)
        Me.grpMisc.TabIndex = 5
        Me.grpMisc.TabStop = False
        Me.grpMisc.Text = "Sonstiges"
        '
        'chkShowProgressBar
        '
        Me.chkShowProgressBar.AutoSize = True
        Me.chkShowProgressBar.Location = New System.Drawing.Point(9, 51)
        Me.chkShowProgressBar.Name = "chkShowProgressBar"
        Me.chkShowProgressBar.Size = New System.Drawing.Size(201, 21)
        Me.chkShowProgressBar.TabIndex = 4
        Me.chkShowProgressBar.Text = "Fortschrittsbalken anzeigen"
        Me.chkShowProgressBar.UseVisualStyleBackColor = True
        '
        'lblShowProgressBar
        '
        Me.lblShowProgressBar.AutoSize = True
        Me.lblShowProgressBar.Location = New System.Drawing.Point(6, 78)
        Me.lblShowProgressBar.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShowProgressBar.MaximumSize = New System.Drawing.Size(370, 370)
        Me.lblShowProgressBar.Name = "lblShowProgressBar"
        Me.lblShowProgressBar.Size = New System.Drawing.Size(95, 17)
        Me.lblShowProgressBar.TabIndex = 5
        Me.lblShowProgressBar.Text = "Beschreibung"
        '
        'chkShowRenderFinishMSG
        '
        Me.chkShowRenderFinishMSG.AutoSize = True
        Me.chkShowRenderFinishMSG.Location = New System.Drawing.Point(9, 24)
        Me.chkShowRenderFinishMSG.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.chkShowRenderFinishMSG.Name = "chkShowRenderFinishMSG"
        Me.chkShowRenderFinishMSG.Size = New System.Drawing.Size(318, 21)
        Me.chkShowRenderFinishMSG.TabIndex = 6
        Me.chkShowRenderFinishMSG.Text = """RenderProzess beendet""-Nachricht anzeigen"
        Me.chkShowRenderFinishMSG.UseVisualStyleBackColor = True
        '
        'grpLogFile
        '
        Me.grpLogFile.Controls.Add(Me.chkLogForRenderToScreen)
        Me.grpLogFile.Controls.Add(Me.chkLogForRenderToFile)
        Me.grpLogFile.Controls.Add(Me.cmdLogFileUserDefinedOpen)
        Me.grpLogFile.Controls.Add(Me.lblLogFileUserDefined)
        Me.grpLogFile.Controls.Add(Me.rbtLogFileUserDefined)
        Me.grpLogFile.Controls.Add(Me.rbtLogFileModelPathAndName)
        Me.grpLogFile.Location = New System.Drawing.Point(7, 9)
        Me.grpLogFile.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.grpLogFile.Name = "grpLogFile"
        Me.grpLogFile.Padding = New System.Windows.Forms.Padding(4)
        Me.grpLogFile.Size = New System.Drawing.Size(392, 155)
        Me.grpLogFile.TabIndex = 4
        Me.grpLogFile.TabStop = False
        Me.grpLogFile.Text = "Log-Datei"
        '
        'chkLogForRenderToScreen
        '
        Me.chkLogForRenderToScreen.AutoSize = True
        Me.chkLogForRenderToScreen.Location = New System.Drawing.Point(184, 30)
        Me.chkLogForRenderToScreen.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkLogForRenderToScreen.Name = "chkLogForRenderToScreen"
        Me.chkLogForRenderToScreen.Size = New System.Drawing.Size(127, 21)
        Me.chkLogForRenderToScreen.TabIndex = 1
        Me.chkLogForRenderToScreen.Text = "Render2Screen"
        Me.chkLogForRenderToScreen.UseVisualStyleBackColor = True
        '
        'chkLogForRenderToFile
        '
        Me.chkLogForRenderToFile.AutoSize = True
        Me.chkLogForRenderToFile.Location = New System.Drawing.Point(9, 30)
        Me.chkLogForRenderToFile.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkLogForRenderToFile.Name = "chkLogForRenderToFile"
        Me.chkLogForRenderToFile.Size = New System.Drawing.Size(104, 21)
        Me.chkLogForRenderToFile.TabIndex = 0
        Me.chkLogForRenderToFile.Text = "Render2File"
        Me.chkLogForRenderToFile.UseVisualStyleBackColor = True
        '
        'cmdLogFileUserDefinedOpen
        '
        Me.cmdLogFileUserDefinedOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogFileUserDefinedOpen.Location = New System.Drawing.Point(315, 87)
        Me.cmdLogFileUserDefinedOpen.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLogFileUserDefinedOpen.Name = "cmdLogFileUserDefinedOpen"
        Me.cmdLogFileUserDefinedOpen.Size = New System.Drawing.Size(67, 25)
        Me.cmdLogFileUserDefinedOpen.TabIndex = 4
        Me.cmdLogFileUserDefinedOpen.Text = "..."
        Me.cmdLogFileUserDefinedOpen.UseVisualStyleBackColor = True
        '
        'lblLogFileUserDefined
        '
        Me.lblLogFileUserDefined.AutoEllipsis = True
        Me.lblLogFileUserDefined.AutoSize = True
        Me.lblLogFileUserDefined.Location = New System.Drawing.Point(5, 119)
        Me.lblLogFileUserDefined.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLogFileUserDefined.Name = "lblLogFileUserDefined"
        Me.lblLogFileUserDefined.Size = New System.Drawing.Size(103, 17)
        Me.lblLogFileUserDefined.TabIndex = 2
        Me.lblLogFileUserDefined.Text = "Log-Datei Pfad"
        '
        'rbtLogFileUserDefined
        '
        Me.rbtLogFileUserDefined.AutoSize = True
        Me.rbtLogFileUserDefined.Location = New System.Drawing.Point(9, 89)
        Me.rbtLogFileUserDefined.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtLogFileUserDefined.Name = "rbtLogFileUserDefined"
        Me.rbtLogFileUserDefined.Size = New System.Drawing.Size(133, 21)
        Me.rbtLogFileUserDefined.TabIndex = 3
        Me.rbtLogFileUserDefined.TabStop = True
        Me.rbtLogFileUserDefined.Text = "benutzerdefiniert"
        Me.rbtLogFileUserDefined.UseVisualStyleBackColor = True
        '
        'rbtLogFileModelPathAndName
        '
        Me.rbtLogFileModelPathAndName.AutoSize = True
        Me.rbtLogFileModelPathAndName.Checked = True
        Me.rbtLogFileModelPathAndName.Location = New System.Drawing.Point(9, 62)
        Me.rbtLogFileModelPathAndName.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtLogFileModelPathAndName.Name = "rbtLogFileModelPathAndName"
        Me.rbtLogFileModelPathAndName.Size = New System.Drawing.Size(164, 21)
        Me.rbtLogFileModelPathAndName.TabIndex = 2
        Me.rbtLogFileModelPathAndName.TabStop = True
        Me.rbtLogFileModelPathAndName.Text = "Modellpfad und Name"
        Me.rbtLogFileModelPathAndName.UseVisualStyleBackColor = True
        '
        'tabPhotoWorksProperties
        '
        Me.tabPhotoWorksProperties.Controls.Add(Me.cmdLoadPWOptions)
        Me.tabPhotoWorksProperties.Controls.Add(Me.cmdSavePWOptions)
        Me.tabPhotoWorksProperties.Controls.Add(Me.DataGridView1)
        Me.tabPhotoWorksProperties.Location = New System.Drawing.Point(4, 25)
        Me.tabPhotoWorksProperties.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabPhotoWorksProperties.Name = "tabPhotoWorksProperties"
        Me.tabPhotoWorksProperties.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabPhotoWorksProperties.Size = New System.Drawing.Size(407, 495)
        Me.tabPhotoWorksProperties.TabIndex = 1
        Me.tabPhotoWorksProperties.Text = "PhotoWorks Einstellungen"
        Me.tabPhotoWorksProperties.UseVisualStyleBackColor = True
        '
        'cmdLoadPWOptions
        '
        Me.cmdLoadPWOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLoadPWOptions.Location = New System.Drawing.Point(7, 458)
        Me.cmdLoadPWOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLoadPWOptions.Name = "cmdLoadPWOptions"
        Me.cmdLoadPWOptions.Size = New System.Drawing.Size(192, 28)
        Me.cmdLoadPWOptions.TabIndex = 1
        Me.cmdLoadPWOptions.Text = "PW-Einst. Laden"
        Me.cmdLoadPWOptions.UseVisualStyleBackColor = True
        '
        'cmdSavePWOptions
        '
        Me.cmdSavePWOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSavePWOptions.Location = New System.Drawing.Point(207, 458)
        Me.cmdSavePWOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSavePWOptions.Name = "cmdSavePWOptions"
        Me.cmdSavePWOptions.Size = New System.Drawing.Size(191, 28)
        Me.cmdSavePWOptions.TabIndex = 2
        Me.cmdSavePWOptions.Text = "PW-Einst. Speichern"
        Me.cmdSavePWOptions.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(7, 6)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 24
        Me.DataGridView1.Size = New System.Drawing.Size(391, 444)
        Me.DataGridView1.TabIndex = 0
        '
        'diaOpenFile
        '
        Me.diaOpenFile.FileName = "OpenFileDialog1"
        '
        'frmPictureOptions
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(442, 597)
        Me.Controls.Add(Me.tabs)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPictureOptions"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.ShowInTaskbar = False
        Me.Text = "Optionen"
        Me.grpPicturePath.ResumeLayout(False)
        Me.grpPicturePath.PerformLayout()
        Me.grpPictureName.ResumeLayout(False)
        Me.grpPictureName.PerformLayout()
        Me.grpResolution.ResumeLayout(False)
        Me.grpResolution.PerformLayout()
        Me.tabs.ResumeLayout(False)
        Me.tabPictureProperties.ResumeLayout(False)
        Me.tabAddinProperties.ResumeLayout(False)
        Me.tabAddinProperties.PerformLayout()
        Me.grpMisc.ResumeLayout(False)
        Me.grpMisc.PerformLayout()
        Me.grpLogFile.ResumeLayout(False)
        Me.grpLogFile.PerformLayout()
        Me.tabPhotoWorksProperties.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPicturePath As System.Windows.Forms.GroupBox
    Friend WithEvents rbtPicturePathUserDefined As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPicturePathFromModel As System.Windows.Forms.RadioButton
    Friend WithEvents cmdPicturePathUserDefined As System.Windows.Forms.Button
    Friend WithEvents lblPicturePathUserDefined As System.Windows.Forms.Label
    Friend WithEvents grpPictureName As System.Windows.Forms.GroupBox
    Friend WithEvents rbtPictureNameAndDateTime As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPictureNameOnly As System.Windows.Forms.RadioButton
    Friend WithEvents cmbPictureFormat As System.Windows.Forms.ComboBox
    Friend WithEvents txtPictureName As System.Windows.Forms.TextBox
    Friend WithEvents chkOverwritePicture As System.Windows.Forms.CheckBox
    Friend WithEvents rbtDateTimeAndPictureName As System.Windows.Forms.RadioButton
    Friend WithEvents grpResolution As System.Windows.Forms.GroupBox
    Friend WithEvents cmbYPixel As System.Windows.Forms.ComboBox
    Friend WithEvents lblx As System.Windows.Forms.Label
    Friend WithEvents cmbXPixel As System.Windows.Forms.ComboBox
    Friend WithEvents lblRatio As System.Windows.Forms.Label
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmbPreviewSize As System.Windows.Forms.ComboBox
    Friend WithEvents lblPreviewPictureSize As System.Windows.Forms.Label
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tabPictureProperties As System.Windows.Forms.TabPage
    Friend WithEvents tabPhotoWorksProperties As System.Windows.Forms.TabPage
    Friend WithEvents cmdAddResolution As System.Windows.Forms.Button
    Friend WithEvents diaFolderBrowse As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdLoadPWOptions As System.Windows.Forms.Button
    Friend WithEvents cmdSavePWOptions As System.Windows.Forms.Button
    Friend WithEvents diaSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents diaOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tabAddinProperties As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents grpLogFile As System.Windows.Forms.GroupBox
    Friend WithEvents chkLogForRenderToScreen As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogForRenderToFile As System.Windows.Forms.CheckBox
    Friend WithEvents cmdLogFileUserDefinedOpen As System.Windows.Forms.Button
    Friend WithEvents lblLogFileUserDefined As System.Windows.Forms.Label
    Friend WithEvents rbtLogFileUserDefined As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLogFileModelPathAndName As System.Windows.Forms.RadioButton
    Friend WithEvents grpMisc As System.Windows.Forms.GroupBox
    Friend WithEvents lblShowProgressBar As System.Windows.Forms.Label
    Friend WithEvents chkShowProgressBar As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowRenderFinishMSG As System.Windows.Forms.CheckBox
End Class
