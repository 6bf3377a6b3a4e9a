Imports System.Windows.Forms

''' <summary>
''' Takes the serial number and the name it is licensed to. OK stores them in the settings and
''' tests them with LicenseControl; ConnectToSW tests them again after the dialog closes.
''' </summary>
Public Class diaLicenseCode

    ''' <summary>
    ''' Labels take their text from the language resources, so the dialog follows the current UI
    ''' culture; the boxes are filled from the settings, so reopening it shows the values stored
    ''' last time.
    ''' </summary>
    Private Sub diaLicenseCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = My.Resources.LanguageRes.diaLicenseCode_Text
        lblSN.Text = My.Resources.LanguageRes.lblSN_Text
        lblLicenseForFirstName.Text = My.Resources.LanguageRes.lblLicenseForFirstName_Text
        lblLicenseForSurname.Text = My.Resources.LanguageRes.lblLicenseForSurname_Text
        lblLicenseForCompany.Text = My.Resources.LanguageRes.lblLicenseForCompany_Text
        cmdOk.Text = My.Resources.LanguageRes.cmdOk_Text
        cmdCancel.Text = My.Resources.LanguageRes.cmdCancel_Text

        txtSN.Text = My.Settings.SN
        txtLicenseForFirstName.Text = My.Settings.LicenseForFirstName
        txtLicenseForSurname.Text = My.Settings.LicenseForSurname
        txtLicenseForCompany.Text = My.Settings.LicenseForCompany

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' The settings are written before LicenseControl runs, and nothing reverts them
        ' afterwards, so a refused code stays in My.Settings.
        With My.Settings
            .SN = txtSN.Text
            .LicenseForFirstName = txtLicenseForFirstName.Text
            .LicenseForSurname = txtLicenseForSurname.Text
            .LicenseForCompany = txtLicenseForCompany.Text
        End With

        ' A refused license closes the dialog with Cancel, the same result as the Cancel button,
        ' so a caller cannot tell the two apart by DialogResult alone.
        If CommonFunctions.LicenseControl() Then
            MsgBox(My.Resources.LanguageRes.LicenseValid)
            DialogResult = DialogResult.OK
        Else
            MsgBox(My.Resources.LanguageRes.Failure_LicenseNotValid)
            DialogResult = DialogResult.Cancel
        End If
        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

End Class
