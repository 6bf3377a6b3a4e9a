Imports TPicMan

Public Class LicenceTests

    <Fact>
    Public Sub LicenceDialogStoresTheEntryAndRefusesAMadeUpSerial()
        Dim r As New Rig()
        r.Connect()
        Dim oFill As Action(Of Form) = Sub(f)
                                           ' The licence dialog is the first form seen, so this
                                           ' answer fills it; the invalid-serial message that
                                           ' follows has no answer left and is closed with Cancel.
                                           Dim d As diaLicenseCode = f
                                           d.txtSN.Text = "TPM-1234-5678"
                                           d.txtLicenseForFirstName.Text = "Ada"
                                           d.txtLicenseForSurname.Text = "Lovelace"
                                           d.txtLicenseForCompany.Text = "Engines"
                                           d.cmdOk.PerformClick()
                                       End Sub
        Assert.Equal({"Enter licence", "The serial number is not valid."}, Boxes.Run(Sub() Call New diaLicenseCode().ShowDialog(), oFill))
        ' The entry is stored even though the serial is refused, yet LicenseControl still reports
        ' that there is no valid licence.
        Assert.Equal("TPM-1234-5678", TPicMan.My.MySettings.Default.SN)
        Assert.Equal("Lovelace", TPicMan.My.MySettings.Default.LicenseForSurname)
        Assert.False(CommonFunctions.LicenseControl())
    End Sub

    <Fact>
    Public Sub NoSerialAndAWrongSerialFailTheCheck()
        Dim r As New Rig()
        ' The reset settings hold no serial, so the check fails; a serial that doesn't fit also
        ' fails, even with a surname set.
        Assert.False(CommonFunctions.LicenseControl())
        TPicMan.My.MySettings.Default.SN = "0000000000"
        TPicMan.My.MySettings.Default.LicenseForSurname = "Lovelace"
        Assert.False(CommonFunctions.LicenseControl())
    End Sub

    <Fact>
    Public Sub WithNeitherLicenceNorTrialConnectIsRefused()
        Dim r As New Rig()
        Dim bResult As Boolean = True
        ' This calls the real ConnectToSW rather than Rig.Connect, so the licence check runs
        ' first; the licence dialog it offers is cancelled and nothing is added to the host.
        Dim oTexts = Boxes.Run(Sub() bResult = r.AddIn.ConnectToSW(r.Host, 1))
        Assert.Equal({"The trial period has expired and no valid licence was found.", "Enter licence"}, oTexts)
        Assert.False(bResult)
        Assert.Empty(r.Host.CommandManager.Groups)
        Assert.Empty(r.Host.HelpEntries)
    End Sub

End Class
