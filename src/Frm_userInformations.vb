''' <summary>
''' Lets the user enter or edit a person's details and registers them in the shared list in
''' main.users. The constructor takes the record, whether it is an edit, and whether changes are
''' allowed. Load fills the fields from the record, or creates an empty one. A timer enables the
''' validate button only while name and first name are filled. On validation, a new user matching an
''' existing name and first name is refused; otherwise the fields are written into the record, it
''' becomes the only current user, and a new one is dated and added before the dialog closes with
''' OK.
''' </summary>
Public Class Frm_userInformations

    Public currentUserInformations As New Data.UserInformations
    Public modifyUser As Boolean = False


    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub

    Public Sub New(ByRef currentUserInformations As Data.UserInformations, modifyUser As Boolean, authorizeUserModification As Boolean)
        ' MyClass.New runs InitializeComponent first, so the button and group box exist before
        ' their Text, Visible and Enabled are set below.
        MyClass.New()
        Me.currentUserInformations = currentUserInformations
        Me.modifyUser = modifyUser
        If modifyUser Then
            ButtonValidateUser.Text = "Modifier"
        Else
            ButtonValidateUser.Text = "Valider"
        End If

        If authorizeUserModification = False Then
            ButtonValidateUser.Visible = False
            ' Only controls placed directly in the group box whose Name contains "TextBox" are
            ' disabled; other controls stay usable.
            For Each component As Control In GroupBoxPersonalUserInformations.Controls
                If component.Name.Contains("TextBox") Then
                    component.Enabled = False
                End If
            Next
        Else
            ButtonValidateUser.Visible = True
        End If
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' A name of spaces only still counts as filled, since only the length is tested.
        If TextBoxName.Text.Length > 0 And TextBoxFirstName.Text.Length > 0 Then
            ButtonValidateUser.Enabled = True
        Else
            ButtonValidateUser.Enabled = False
        End If
    End Sub

    Private Sub Frm_userInformations_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Given Nothing, a fresh record with empty personal data is built, so the click handler's
        ' getUserPersonalData calls have an object to write into.
        If currentUserInformations IsNot Nothing Then
            TextBoxName.Text = currentUserInformations.getUserPersonalData.getName()
            TextBoxFirstName.Text = currentUserInformations.getUserPersonalData.getFirstName()
            TextBoxEmail.Text = currentUserInformations.getUserPersonalData.getEmail()
            TextBoxOrganization.Text = currentUserInformations.getUserPersonalData.getOrganization()
            TextBoxPhoneNumberFixe.Text = currentUserInformations.getUserPersonalData.getPhoneNumberFixe()
            TextBoxPhoneNumberPort.Text = currentUserInformations.getUserPersonalData.getPhoneNumberPort()
        Else
            currentUserInformations = New Data.UserInformations
            currentUserInformations.setUserPersonalData(New Data.UserPersonnalData)
        End If
    End Sub

    Private Sub ButtonValidateUser_Click(sender As Object, e As EventArgs) Handles ButtonValidateUser.Click
        Dim isExistingUser As Boolean = False

        ' The duplicate check runs only when creating; an edit may give a user the same name and
        ' first name as another.
        If modifyUser = False Then
            For Each user As Data.UserInformations In main.users.getUsersList()
                If TextBoxName.Text = user.getUserPersonalData.getName() And TextBoxFirstName.Text = user.getUserPersonalData.getFirstName() Then
                    isExistingUser = True
                End If
            Next
        End If

        If isExistingUser Then
            MsgBox("Veuillez changer les informations de cet utilisateur (Nom, prénom), car elles correspondent à un utilisateur existant")

        Else
            ' Every listed user is cleared first, so afterwards this record is the only one
            ' flagged as current.
            For Each user As Data.UserInformations In main.users.getUsersList()
                user.setIsCurrentUser(False)
            Next user

            currentUserInformations.getUserPersonalData.setName(TextBoxName.Text)
            currentUserInformations.getUserPersonalData.setFirstName(TextBoxFirstName.Text)
            currentUserInformations.getUserPersonalData.setEmail(TextBoxEmail.Text)
            currentUserInformations.getUserPersonalData.setOrganization(TextBoxOrganization.Text)
            currentUserInformations.getUserPersonalData.setPhoneNumberFixe(TextBoxPhoneNumberFixe.Text)
            currentUserInformations.getUserPersonalData.setPhoneNumberPort(TextBoxPhoneNumberPort.Text)
            currentUserInformations.setIsCurrentUser(True)

            ' The password is the AdministratorPassword setting of the program's .config file.
            ' Ordinal comparison is case-sensitive. A non-matching entry never clears an
            ' administrator flag the user already has.
            If String.Equals(TextBoxAdminstrateurPassWord.Text, My.Settings.AdministratorPassword, StringComparison.Ordinal) Then
                currentUserInformations.isAdministrateur = True
            End If

            ' An edit keeps the original registration date and is not added again, which avoids a
            ' second list entry.
            If modifyUser = False Then
                currentUserInformations.getUserPersonalData().setRegistrationDate(Date.Now)
                main.users.addUser(currentUserInformations)
            End If

            ' Setting DialogResult closes a modally shown form with OK; on the refusal path the
            ' form stays open for correction.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub


End Class
