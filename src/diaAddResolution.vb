Imports System.Windows.Forms
Imports SW = SolidWorks.Interop.sldworks

Public Class diaAddResolution

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click


        ' Text that is not numeric leaves the dialog open without any message, so the user can
        ' correct the entry.
        If IsNumeric(txtAddResolution.Text) Then

            DialogResult = DialogResult.OK

            Dim lResolution As Long = CLng(txtAddResolution.Text)

            ' The value is stored as a Long in the Resolution setting and is added only once, so
            ' entering an existing value closes the dialog without adding a duplicate.
            If Not My.Settings.Resolution.Contains(lResolution) Then
                My.Settings.Resolution.Add(lResolution)
            End If

            Me.Close()

        End If


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub diaAddResolution_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The caption and both button labels come from the language resources.
        Me.Text = My.Resources.LanguageRes.diaAddResolution_Text

        OK_Button.Text = My.Resources.LanguageRes.cmdOk_Text
        Cancel_Button.Text = My.Resources.LanguageRes.cmdCancel_Text

    End Sub

   
End Class
