<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaLicenseCode
    Inherits System.Windows.Forms.Form

    'Dialog overrides Dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSN = New System.Windows.Forms.Label()
        Me.txtSN = New System.Windows.Forms.TextBox()
        Me.lblLicenseForFirstName = New System.Windows.Forms.Label()
        Me.txtLicenseForFirstName = New System.Windows.Forms.TextBox()
        Me.lblLicenseForSurname = New System.Windows.Forms.Label()
        Me.txtLicenseForSurname = New System.Windows.Forms.TextBox()
        Me.lblLicenseForCompany = New System.Windows.Forms.Label()
        Me.txtLicenseForCompany = New System.Windows.Forms.TextBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblSN
        '
        Me.lblSN.Location = New System.Drawing.Point(12, 23)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(130, 20)
        Me.lblSN.TabIndex = 0
        '
        'txtSN
        '
        Me.txtSN.Location = New System.Drawing.Point(150, 20)
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(220, 22)
        Me.txtSN.TabIndex = 1
        '
        'lblLicenseForFirstName
        '
        Me.lblLicenseForFirstName.Location = New System.Drawing.Point(12, 58)
        Me.lblLicenseForFirstName.Name = "lblLicenseForFirstName"
        Me.lblLicenseForFirstName.Size = New System.Drawing.Size(130, 20)
        Me.lblLicenseForFirstName.TabIndex = 2
        '
        'txtLicenseForFirstName
        '
        Me.txtLicenseForFirstName.Location = New System.Drawing.Point(150, 55)
        Me.txtLicenseForFirstName.Name = "txtLicenseForFirstName"
        Me.txtLicenseForFirstName.Size = New System.Drawing.Size(220, 22)
        Me.txtLicenseForFirstName.TabIndex = 3
        '
        'lblLicenseForSurname
        '
        Me.lblLicenseForSurname.Location = New System.Drawing.Point(12, 93)
        Me.lblLicenseForSurname.Name = "lblLicenseForSurname"
        Me.lblLicenseForSurname.Size = New System.Drawing.Size(130, 20)
        Me.lblLicenseForSurname.TabIndex = 4
        '
        'txtLicenseForSurname
        '
        Me.txtLicenseForSurname.Location = New System.Drawing.Point(150, 90)
        Me.txtLicenseForSurname.Name = "txtLicenseForSurname"
        Me.txtLicenseForSurname.Size = New System.Drawing.Size(220, 22)
        Me.txtLicenseForSurname.TabIndex = 5
        '
        'lblLicenseForCompany
        '
        Me.lblLicenseForCompany.Location = New System.Drawing.Point(12, 128)
        Me.lblLicenseForCompany.Name = "lblLicenseForCompany"
        Me.lblLicenseForCompany.Size = New System.Drawing.Size(130, 20)
        Me.lblLicenseForCompany.TabIndex = 6
        '
        'txtLicenseForCompany
        '
        Me.txtLicenseForCompany.Location = New System.Drawing.Point(150, 125)
        Me.txtLicenseForCompany.Name = "txtLicenseForCompany"
        Me.txtLicenseForCompany.Size = New System.Drawing.Size(220, 22)
        Me.txtLicenseForCompany.TabIndex = 7
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(180, 165)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(89, 28)
        Me.cmdOk.TabIndex = 8
        Me.cmdOk.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(281, 165)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(89, 28)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        '
        'diaLicenseCode
        '
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(384, 206)
        Me.Controls.Add(Me.lblSN)
        Me.Controls.Add(Me.txtSN)
        Me.Controls.Add(Me.lblLicenseForFirstName)
        Me.Controls.Add(Me.txtLicenseForFirstName)
        Me.Controls.Add(Me.lblLicenseForSurname)
        Me.Controls.Add(Me.txtLicenseForSurname)
        Me.Controls.Add(Me.lblLicenseForCompany)
        Me.Controls.Add(Me.txtLicenseForCompany)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaLicenseCode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "diaLicenseCode"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents txtSN As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseForFirstName As System.Windows.Forms.Label
    Friend WithEvents txtLicenseForFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseForSurname As System.Windows.Forms.Label
    Friend WithEvents txtLicenseForSurname As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseForCompany As System.Windows.Forms.Label
    Friend WithEvents txtLicenseForCompany As System.Windows.Forms.TextBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

End Class
