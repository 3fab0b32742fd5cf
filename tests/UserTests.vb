''' <summary>
''' Starts the program afresh for each test, drives the user forms through their private handlers,
''' and checks the current user, the main window's user label and the users file on disk. Validate
''' fills a Frm_userInformations and runs its validate click. AddMarie builds on Validate to add a
''' second user beside the one present at start. StartProgram deletes the users file unless told
''' otherwise, and the tests share the state held in main, so they run one at a time.
''' </summary>
Public Class UserTests

    ''' <summary>
    ''' Fills the first name, name and password boxes, then runs the private validate click; the
    ''' form is returned still open so each caller closes it.
    ''' </summary>
    Private Function Validate(ByVal user As UserInformations, ByVal modify As Boolean, ByVal firstName As String, ByVal name As String, Optional ByVal password As String = "") As Frm_userInformations
        Dim form As New Frm_userInformations(user, modify, True)
        form.Show()
        form.TextBoxFirstName.Text = firstName
        form.TextBoxName.Text = name
        form.TextBoxAdminstrateurPassWord.Text = password
        Run(form, "ButtonValidateUser_Click", Nothing, EventArgs.Empty)
        Return form
    End Function

    Private Function AddMarie() As UserInformations
        Dim marie As New UserInformations
        ' Passes False for modify because Marie is new; the e-mail and password tests pass True to
        ' edit an existing user.
        Validate(marie, False, "Marie", "Durand").Close()
        Return marie
    End Function

    <Fact>
    Sub ANewUserBecomesCurrentWithTheShippedParametersAndNoWorkspace()
        Dim window As frm_main = StartProgram()
        Dim marie As UserInformations = AddMarie()
        Dim administration As New Frm_userAdministration()
        administration.Show()
        administration.Close()

        Assert.Same(marie, main.users.getCurrentUser)
        Assert.Equal("utilisateur : Marie", window.LinkLabelUserName.Text)
        Assert.Empty(window.ListBoxUserWorkspace.Items)
        Assert.NotNull(marie.alsarenParameters.getIntermediateCultureIftCost("IFT herbicide"))
        Assert.Contains("<firstName>Marie</firstName>", File.ReadAllText(UsersFile))
    End Sub

    <Fact>
    Sub AModifiedUserKeepsTheNewEMail()
        StartProgram()
        Dim marie As UserInformations = AddMarie()
        Dim form As New Frm_userInformations(marie, True, True)
        form.Show()
        form.TextBoxEmail.Text = "m@x.fr"
        Run(form, "ButtonValidateUser_Click", Nothing, EventArgs.Empty)
        form.Close()
        ' The users file is written explicitly here, so the assertion reads the state left after
        ' the modification.
        main.users.serialiser()
        Assert.Contains("<eMail>m@x.fr</eMail>", File.ReadAllText(UsersFile))
    End Sub

    <Fact>
    Sub OnlyTheExactPasswordGrantsAdministratorRights()
        StartProgram()
        Dim user As UserInformations = main.users.getCurrentUser
        ' The password check is case-sensitive: the upper-case form leaves the flag false, and
        ' only the lower-case form sets it.
        Validate(user, True, "shared user", "", "ARF").Close()
        Assert.False(user.isAdministrateur)
        Validate(user, True, "shared user", "", "arf").Close()
        Assert.True(user.isAdministrateur)
    End Sub

    <Fact>
    Sub SelectingAUserMakesItCurrentAfterARestart()
        StartProgram()
        AddMarie()
        Dim administration As New Frm_userAdministration()
        administration.Show()
        ' The trailing space is there because the list joins first name and name with a space, and
        ' this user's name is empty.
        administration.ListBoxUser.SelectedItem = "shared user "
        Run(administration, "ButtonSelectUser_Click", Nothing, EventArgs.Empty)
        ' Passing firstRun False keeps the users file, so the restart loads the selection saved by
        ' the select handler.
        Dim window As frm_main = StartProgram(firstRun:=False)
        Assert.Equal("utilisateur : shared user", window.LinkLabelUserName.Text)
    End Sub

    <Fact>
    Sub ADeletedUserLeavesTheFile()
        StartProgram()
        Dim marie As UserInformations = AddMarie()
        main.users.usersList.Remove(marie)
        ' Builds the selection key the same way the list does: first name, a space, then name.
        main.users.selectUser(main.users.getUsersList(0).getUserPersonalData.getFirstName & " " & main.users.getUsersList(0).getUserPersonalData.getName)
        main.RefreshFrmMainUserWorkSpaceAndData(False, True, False, False, False, False)
        Assert.DoesNotContain("Marie", File.ReadAllText(UsersFile))
        Assert.Equal("utilisateur : shared user", main.FrmMain.LinkLabelUserName.Text)
    End Sub

    <Fact>
    Sub OfTwoUsersWithTheSameNameOnlyTheSelectedOneBecomesCurrent()
        StartProgram()
        Dim marie As UserInformations = AddMarie()
        Dim paul As New UserInformations
        Validate(paul, False, "Paul", "Durand").Close()
        Dim administration As New Frm_userAdministration()
        administration.Show()
        ' Both users are named Durand, so only the full first name and name pick out Paul.
        administration.ListBoxUser.SelectedItem = "Paul Durand"
        Run(administration, "ButtonSelectUser_Click", Nothing, EventArgs.Empty)
        Assert.True(paul.getIsCurrentUser)
        Assert.False(marie.getIsCurrentUser)
    End Sub

End Class
