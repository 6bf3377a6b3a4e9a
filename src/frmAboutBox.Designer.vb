<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAboutBox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAboutBox))
        Me.LabelProductName = New System.Windows.Forms.Label
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.LabelCopyright = New System.Windows.Forms.Label
        Me.LabelCompanyName = New System.Windows.Forms.Label
        Me.TextBoxDescription = New System.Windows.Forms.TextBox
        Me.OKButton = New System.Windows.Forms.Button
        Me.cmdEnterLicense = New System.Windows.Forms.Button
        Me.lblURL = New System.Windows.Forms.LinkLabel
        Me.lblLicensedForCompany = New System.Windows.Forms.Label
        Me.lblLicensedForName = New System.Windows.Forms.Label
        Me.cmdLicenseAgreement = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelProductName
        '
        Me.LabelProductName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelProductName.AutoEllipsis = True
        Me.LabelProductName.AutoSize = True
        Me.LabelProductName.BackColor = System.Drawing.Color.Transparent
        Me.LabelProductName.Font = New System.Drawing.Font("SWIsop3", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProductName.Location = New System.Drawing.Point(82, 246)
        Me.LabelProductName.Margin = New System.Windows.Forms.Padding(5)
        Me.LabelProductName.MaximumSize = New System.Drawing.Size(250, 21)
        Me.LabelProductName.MinimumSize = New System.Drawing.Size(150, 21)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.Size = New System.Drawing.Size(150, 21)
        Me.LabelProductName.TabIndex = 0
        Me.LabelProductName.Text = "Produktname"
        Me.LabelProductName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelVersion
        '
        Me.LabelVersion.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelVersion.AutoEllipsis = True
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.BackColor = System.Drawing.Color.Transparent
        Me.LabelVersion.Font = New System.Drawing.Font("SWIsop3", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion.Location = New System.Drawing.Point(82, 265)
        Me.LabelVersion.Margin = New System.Windows.Forms.Padding(5)
        Me.LabelVersion.MaximumSize = New System.Drawing.Size(250, 21)
        Me.LabelVersion.MinimumSize = New System.Drawing.Size(150, 21)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(150, 21)
        Me.LabelVersion.TabIndex = 1
        Me.LabelVersion.Text = "Version"
        Me.LabelVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCopyright
        '
        Me.LabelCopyright.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyright.AutoEllipsis = True
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.BackColor = System.Drawing.Color.Transparent
        Me.LabelCopyright.Font = New System.Drawing.Font("SWIsop3", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyright.Location = New System.Drawing.Point(82, 308)
        Me.LabelCopyright.Margin = New System.Windows.Forms.Padding(5)
        Me.LabelCopyright.MaximumSize = New System.Drawing.Size(240, 21)
        Me.LabelCopyright.MinimumSize = New System.Drawing.Size(150, 21)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(150, 21)
        Me.LabelCopyright.TabIndex = 3
        Me.LabelCopyright.Text = "Copyright"
        Me.LabelCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCompanyName
        '
        Me.LabelCompanyName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCompanyName.AutoEllipsis = True
        Me.LabelCompanyName.AutoSize = True
        Me.LabelCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.LabelCompanyName.Font = New System.Drawing.Font("SWIsop3", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCompanyName.Location = New System.Drawing.Point(82, 286)
        Me.LabelCompanyName.Margin = New System.Windows.Forms.Padding(5)
        Me.LabelCompanyName.MaximumSize = New System.Drawing.Size(250, 21)
        Me.LabelCompanyName.MinimumSize = New System.Drawing.Size(150, 21)
        Me.LabelCompanyName.Name = "LabelCompanyName"
        Me.LabelCompanyName.Size = New System.Drawing.Size(150, 21)
        Me.LabelCompanyName.TabIndex = 2
        Me.LabelCompanyName.Text = "Firmenname"
        Me.LabelCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBoxDescription.BackColor = System.Drawing.Color.LightGray
        Me.TextBoxDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDescription.Location = New System.Drawing.Point(86, 375)
        Me.TextBoxDescription.Margin = New System.Windows.Forms.Padding(8, 4, 4, 4)
        Me.TextBoxDescription.Multiline = True
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.ReadOnly = True
        Me.TextBoxDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxDescription.Size = New System.Drawing.Size(487, 104)
        Me.TextBoxDescription.TabIndex = 7
        Me.TextBoxDescription.TabStop = False
        Me.TextBoxDescription.Text = resources.GetString("TextBoxDescription.Text")
        '
        'OKButton
        '
        Me.OKButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OKButton.BackColor = System.Drawing.Color.LightGray
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKButton.Location = New System.Drawing.Point(422, 503)
        Me.OKButton.Margin = New System.Windows.Forms.Padding(4)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(187, 27)
        Me.OKButton.TabIndex = 10
        Me.OKButton.Text = "&OK"
        Me.OKButton.UseVisualStyleBackColor = False
        '
        'cmdEnterLicense
        '
        Me.cmdEnterLicense.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdEnterLicense.BackColor = System.Drawing.Color.LightGray
        Me.cmdEnterLicense.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnterLicense.Location = New System.Drawing.Point(227, 503)
        Me.cmdEnterLicense.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdEnterLicense.Name = "cmdEnterLicense"
        Me.cmdEnterLicense.Size = New System.Drawing.Size(187, 27)
        Me.cmdEnterLicense.TabIndex = 9
        Me.cmdEnterLicense.Text = "Seriennummer eingeben..."
        Me.cmdEnterLicense.UseVisualStyleBackColor = False
        '
        'lblURL
        '
        Me.lblURL.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblURL.AutoEllipsis = True
        Me.lblURL.AutoSize = True
        Me.lblURL.BackColor = System.Drawing.Color.Transparent
        Me.lblURL.Font = New System.Drawing.Font("SWIsop3", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURL.Location = New System.Drawing.Point(82, 334)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(41, 21)
        Me.lblURL.TabIndex = 4
        Me.lblURL.TabStop = True
        Me.lblURL.Text = "URL"
        '
        'lblLicensedForCompany
        '
        Me.lblLicensedForCompany.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLicensedForCompany.AutoEllipsis = True
        Me.lblLicensedForCompany.AutoSize = True
        Me.lblLicensedForCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblLicensedForCompany.Font = New System.Drawing.Font("SWIsop3", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicensedForCompany.Location = New System.Drawing.Point(332, 265)
        Me.lblLicensedForCompany.Margin = New System.Windows.Forms.Padding(5)
        Me.lblLicensedForCompany.MaximumSize = New System.Drawing.Size(250, 21)
        Me.lblLicensedForCompany.Name = "lblLicensedForCompany"
        Me.lblLicensedForCompany.Size = New System.Drawing.Size(53, 21)
        Me.lblLicensedForCompany.TabIndex = 6
        Me.lblLicensedForCompany.Text = "Firma"
        Me.lblLicensedForCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLicensedForName
        '
        Me.lblLicensedForName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLicensedForName.AutoEllipsis = True
        Me.lblLicensedForName.AutoSize = True
        Me.lblLicensedForName.BackColor = System.Drawing.Color.Transparent
        Me.lblLicensedForName.Font = New System.Drawing.Font("SWIsop3", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicensedForName.Location = New System.Drawing.Point(332, 246)
        Me.lblLicensedForName.Margin = New System.Windows.Forms.Padding(5)
        Me.lblLicensedForName.MaximumSize = New System.Drawing.Size(250, 21)
        Me.lblLicensedForName.Name = "lblLicensedForName"
        Me.lblLicensedForName.Size = New System.Drawing.Size(160, 21)
        Me.lblLicensedForName.TabIndex = 5
        Me.lblLicensedForName.Text = "Vorname Nachname"
        Me.lblLicensedForName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdLicenseAgreement
        '
        Me.cmdLicenseAgreement.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdLicenseAgreement.BackColor = System.Drawing.Color.LightGray
        Me.cmdLicenseAgreement.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdLicenseAgreement.Location = New System.Drawing.Point(32, 503)
        Me.cmdLicenseAgreement.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLicenseAgreement.Name = "cmdLicenseAgreement"
        Me.cmdLicenseAgreement.Size = New System.Drawing.Size(187, 27)
        Me.cmdLicenseAgreement.TabIndex = 8
        Me.cmdLicenseAgreement.Text = "Lizenzvereinbarung"
        Me.cmdLicenseAgreement.UseVisualStyleBackColor = False
        '
        'frmAboutBox
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.TPicMan_Splash
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(640, 550)
        Me.Controls.Add(Me.cmdLicenseAgreement)
        Me.Controls.Add(Me.lblLicensedForCompany)
        Me.Controls.Add(Me.lblLicensedForName)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.LabelCompanyName)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelProductName)
        Me.Controls.Add(Me.cmdEnterLicense)
        Me.Controls.Add(Me.TextBoxDescription)
        Me.Controls.Add(Me.OKButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(640, 550)
        Me.Name = "frmAboutBox"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AboutBox"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelProductName As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents LabelCompanyName As System.Windows.Forms.Label
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents cmdEnterLicense As System.Windows.Forms.Button
    Friend WithEvents lblURL As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLicensedForCompany As System.Windows.Forms.Label
    Friend WithEvents lblLicensedForName As System.Windows.Forms.Label
    Friend WithEvents cmdLicenseAgreement As System.Windows.Forms.Button
End Class
