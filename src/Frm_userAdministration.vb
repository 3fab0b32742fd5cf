' Shows a dialog that lists users as "first name + space + name" and lets the user add, edit,
' select or delete one, all against the shared Main.users collection. Add and edit open
' Frm_userInformations modally and then rebuild the list. Select and delete save the collection
' with serialiser. Users are found again only by their displayed text, so two users with the same
' full name cannot be told apart.
Imports CalculateurAlsaren.Data

Public Class Frm_userAdministration

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    ''' <summary>
    ''' The new, empty UserInformations goes to the edit form; the list is rebuilt afterwards
    ''' however that form was closed.
    ''' </summary>
    Private Sub ButtonAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddUser.Click
        Dim tmpUser As New UserInformations
        Dim tmpForm As New Frm_userInformations(tmpUser, False, True)
        tmpForm.ShowDialog()

        RefreshUsersList()

    End Sub

    ''' <summary>
    ''' Items are added in list order, so item i matches the i-th user. The item of the user whose
    ''' getIsCurrentUser is true gets selected; if several are, the last one wins, and if none is,
    ''' nothing is selected.
    ''' </summary>
    Private Sub RefreshUsersList()
        Me.ListBoxUser.Items.Clear()
        Dim i As Integer = 0
        Dim currentUserIndex As Integer = -1
        For Each User As UserInformations In Main.users.getUsersList
            Me.ListBoxUser.Items.Add(User.getUserPersonalData.getFirstName & " " & User.getUserPersonalData.getName)
            If User.getIsCurrentUser Then currentUserIndex = i
            i = i + 1
        Next
        If Main.users.getUsersList.Count <> 0 Then
            If Not currentUserIndex = -1 Then Me.ListBoxUser.SelectedIndex = currentUserIndex
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close, including the one triggered by ButtonSelectUser_Click.
    ''' </summary>
    Private Sub Frm_userAdministration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Mise à jour de la interface utilisateur principale
        Main.RefreshFrmMainUserWorkSpaceAndData(False, True, False, False, False, False)
    End Sub

    Private Sub Frm_userAdministration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshUsersList()
    End Sub

    Private Sub ButtonSelectUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectUser.Click
        If Me.ListBoxUser.SelectedItem Is Nothing Then Exit Sub
        ' selectUser receives the displayed text rather than the user object.
        Main.users.selectUser(Me.ListBoxUser.SelectedItem.ToString)
        'sauvegarde de la liste user
        Main.users.serialiser()
        'fermeture de la fenetre de gestion des utilisateurs
        Me.Close()

    End Sub

    Private Sub ButtonModifyUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModifyUser.Click
        If Me.ListBoxUser.SelectedItem Is Nothing Then Exit Sub
        ' This instance stays in use only if no listed user matches the selected text.
        Dim userChoosenInformations As New UserInformations

        For Each User As UserInformations In Main.users.getUsersList
            ' A user matches when the listed text equals "first name + space + name"; if several
            ' match, the last one in the list is used.
            If Me.ListBoxUser.SelectedItem.ToString = User.getUserPersonalData.getFirstName & " " & User.getUserPersonalData.getName Then
                userChoosenInformations = User
            End If
        Next

        Dim tmpForm As New Frm_userInformations(userChoosenInformations, True, True)
        tmpForm.ShowDialog()

        RefreshUsersList()
    End Sub

    Private Sub ButtonDelUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelUser.Click
        If Me.ListBoxUser.SelectedItem Is Nothing Then Exit Sub
        If MessageBox.Show("Etes-vous sûr de vouloir supprimer l'ensemble des données liées à l'utilisateur : " & Me.ListBoxUser.SelectedItem.ToString & " ?" & vbNewLine & "(comprend les espaces de travail, et les systèmes de culture liés à l'utilisateur)", "Suppression des données utilisateur", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' If no user matches, Remove is given this new instance.
            Dim userToBeDeleted As New UserInformations

            For Each User As UserInformations In Main.users.getUsersList
                If Me.ListBoxUser.SelectedItem.ToString = User.getUserPersonalData.getFirstName & " " & User.getUserPersonalData.getName Then
                    userToBeDeleted = User
                End If
            Next

            'suppression de l'utilisateur
            Main.users.usersList.Remove(userToBeDeleted)

            'rafraichissement de la liste des utilisateurs
            RefreshUsersList()
            ' After a deletion, the first remaining user becomes the selected one. With no users
            ' left, the refresh and the save still run.
            If Me.ListBoxUser.Items.Count > 0 Then
                Me.ListBoxUser.SetSelected(0, True)
                Main.users.selectUser(Me.ListBoxUser.SelectedItem.ToString)
            End If
            Main.RefreshFrmMainUserWorkSpaceAndData(False, True, False, False, False, False)

            'sauvegarde de la liste user
            Main.users.serialiser()

        End If

    End Sub
End Class
