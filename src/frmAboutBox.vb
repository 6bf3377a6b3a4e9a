Partial Public Class frmAboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' Determine the application title.
        Dim applicationTitle As String
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        Me.Text = My.Resources.LanguageRes.frmAboutBox_Text
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = System.String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Resources.LanguageRes.TextBoxDescription_Text
        Me.lblURL.Text = My.Resources.LanguageRes.lblURL_Text
        Me.cmdEnterLicense.Text = My.Resources.LanguageRes.cmdEnterSerialNumber_Name

        Dim sN As String = My.Settings.SN
        ' An empty stored serial number means trial mode, and the company line is cleared.
        If sN = "" Then
            Me.lblLicensedForName.Text = My.Resources.LanguageRes.TestVersion
            Me.lblLicensedForCompany.Text = ""
        Else
            ' If both name settings are empty, this shows a single space.
            Me.lblLicensedForName.Text = My.Settings.LicenseForFirstName & " " & My.Settings.LicenseForSurname
            Me.lblLicensedForCompany.Text = My.Settings.LicenseForCompany
        End If
        Me.cmdLicenseAgreement.Text = My.Resources.LanguageRes.cmdLicenseAgreement_Text
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdEnterLicense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEnterLicense.Click
        Dim licenseDia As New diaLicenseCode
        licenseDia.ShowDialog()
    End Sub

    Private Sub lblURL_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblURL.LinkClicked
        Try
            ' Failures from Process.Start, such as having no default browser, are shown in a
            ' message box instead of escaping the event handler.
            Me.VisitLink()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The label text is passed straight to Process.Start, so the localized lblURL_Text resource
    ''' must hold a complete URL, not display wording.
    ''' </summary>
    Public Sub VisitLink()
        ' Change the color of the link text by setting LinkVisited to true.
        lblURL.LinkVisited = True
        'Call the Process.Start method to open the default browser with a URL:
        System.Diagnostics.Process.Start(Me.lblURL.Text)
    End Sub

    Private Sub cmdLicenseAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLicenseAgreement.Click
        Dim openProcess As New System.Diagnostics.Process()
        Dim directoryPath As String
        directoryPath = My.Application.Info.DirectoryPath
        Dim fullPath As String
        ' The agreement file must sit in the application folder, and it has the same name for
        ' every language.
        fullPath = directoryPath & "\eula_de_en.rtf"

        Try
            ' Opening the document requires an absolute path to the file location.
            openProcess.StartInfo.FileName = fullPath
            openProcess.Start()
        Catch err As Exception
            ' Error opening the file. The application from within
            '	which the open document command was issued might not be registered
            '	with the operating system.
            MsgBox(err.Message)
        End Try
    End Sub
End Class
