''' <summary>
''' Fills an information dialog on load with the application's product version and, from main.users,
''' the current user's full name, parameter version and date, or a no-user message with blank
''' parameter labels. The close button and both mail links act only when clicked.
''' </summary>
Public Class Frm_SoftwareInformations

    Private Sub Frm_SoftwareInformations_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelRotAssolVersion.Text = Application.ProductVersion

        ' With no current user, both parameter labels are cleared instead of keeping their
        ' designer text.
        If (main.users.getCurrentUser Is Nothing) Then

            LabelUserName.Text = "pas d'utilisateur en cours"

            LabelParametersVersion.Text = ""

            LabelParametersVersionDate.Text = ""

        Else
            LabelUserName.Text = main.users.getCurrentUser.getUserPersonalData.firstName + " " + main.users.getCurrentUser.getUserPersonalData.name


            LabelParametersVersion.Text = main.users.getCurrentUser.alsarenParameters.version

            ' Day, month and year are joined with slashes and no zero padding, ignoring the
            ' machine's culture settings.
            LabelParametersVersionDate.Text = main.users.getCurrentUser.alsarenParameters.lastVersionDate.Day & "/" & main.users.getCurrentUser.alsarenParameters.lastVersionDate.Month & "/" & main.users.getCurrentUser.alsarenParameters.lastVersionDate.Year

        End If

    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub LinkLabelMail_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelMail.LinkClicked
        ' The link's visible text becomes the mailto address passed to explorer.exe, so changing
        ' the label text changes the recipient.
        Shell("explorer.exe mailto:" + LinkLabelMail.Text)
    End Sub

    Private Sub LinkLabelMail1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelMail1.LinkClicked
        Shell("explorer.exe mailto:" + LinkLabelMail1.Text)

    End Sub
End Class
