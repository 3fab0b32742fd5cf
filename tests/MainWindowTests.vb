''' <summary>
''' Checks the main window against the state held in the main module and the users file written to
''' disk. StartProgram builds the window. With firstRun set to False it reads the users file back,
''' so persistence is shown by restarting after main.users.serialiser or after a refresh that saves.
''' Tests change main.users directly and then call RefreshFrmMainUserWorkSpaceAndData or
''' RefreshWorkSpace; the flag passed decides which list is rebuilt, so a workspace must be in the
''' list before it can be selected. Dialogs opened from menu or link handlers are found among the
''' application's open forms and closed at the end.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Sub FirstStartCreatesTheSharedUserAndTheNextStartReadsItBack()
        Dim window As frm_main = StartProgram()
        Assert.Equal("utilisateur : shared user", window.LinkLabelUserName.Text)
        Assert.Equal({"new workSpace"}, window.ListBoxUserWorkspace.Items.Cast(Of String)())
        Assert.StartsWith(" Calculateur Alsaren, version : ", window.Text)
        ' A first start writes the default user, "shared user" with one "new workSpace", into the
        ' users file, and the second start reads it back.
        Assert.Contains("<firstName>shared user</firstName>", File.ReadAllText(UsersFile))

        window = StartProgram(firstRun:=False)
        Assert.Equal("utilisateur : shared user", window.LinkLabelUserName.Text)
        Assert.Equal({"new workSpace"}, window.ListBoxUserWorkspace.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub SelectingAWorkspaceListsItsSystems()
        Dim window As frm_main = StartProgram()
        main.users.getCurrentUser.workSpaceList(0).addCultureSystem(New CultureSystem With {.name = "SdC A"})
        ' Selecting the workspace is what fills the systems list, so the system added to the model
        ' shows up only after this line.
        window.ListBoxUserWorkspace.SelectedIndex = 0
        Assert.Equal({"SdC A"}, window.ListBoxWorkSpaceCulturalSystem.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub ANamedWorkspaceIsAddedAndSaved()
        Dim window As frm_main = StartProgram()
        window.ListBoxUserWorkspace.SelectedIndex = 0
        Dim workSpace As New UserWorkSpace()
        main.users.getCurrentUser().workSpaceList.Add(workSpace)
        ' The naming dialog gets the workspace object already in the list. Validation sets the
        ' name and closes with OK, and the fourth refresh flag then rebuilds the workspace list.
        Dim naming As New Frm_WorkSpaceManagement(workSpace)
        naming.TextBoxUserWorkSpaceName.Text = "Ferme A"
        Run(naming, "ButtonValidate_Click", Nothing, EventArgs.Empty)
        Assert.Equal(DialogResult.OK, naming.DialogResult)
        main.RefreshFrmMainUserWorkSpaceAndData(False, False, False, True, False, False)

        Assert.Equal({"new workSpace", "Ferme A"}, window.ListBoxUserWorkspace.Items.Cast(Of String)())
        Assert.Contains("<name>Ferme A</name>", File.ReadAllText(UsersFile))
    End Sub

    <Fact>
    Sub ADeletedWorkspaceLeavesTheListAndTheFile()
        Dim window As frm_main = StartProgram()
        main.users.getCurrentUser().workSpaceList.Add(New UserWorkSpace("Ferme A"))
        main.RefreshFrmMainUserWorkSpaceAndData(False, False, False, True, False, False)
        window.ListBoxUserWorkspace.SelectedItem = "Ferme A"
        ' The current workspace is "Ferme A", selected just above, so this removes it from the
        ' user's list.
        main.users.getCurrentUser().workSpaceList.Remove(main.getCurrentWorkSpace())
        main.RefreshFrmMainUserWorkSpaceAndData(False, False, False, True, False, False)

        Assert.Equal({"new workSpace"}, window.ListBoxUserWorkspace.Items.Cast(Of String)())
        Assert.DoesNotContain("Ferme A", File.ReadAllText(UsersFile))
    End Sub

    <Fact>
    Sub AnExportedSystemIsImportedIntoAnotherWorkspace()
        Dim window As frm_main = StartProgram()
        AddCrop("Blé")
        Dim system As CultureSystem = SaveNewSystem("SdC test", "Blé", 8)
        Dim file As String = TempFile(".sdc")
        Assert.True(system.serialiser(file))
        Assert.Contains("<name>SdC test</name>", IO.File.ReadAllText(file))

        main.users.getCurrentUser().workSpaceList.Add(New UserWorkSpace("Ferme B"))
        ' The list is rebuilt first so that "Ferme B" is there to be selected. The import then
        ' goes into that workspace.
        main.RefreshWorkSpace()
        window.ListBoxUserWorkspace.SelectedItem = "Ferme B"
        main.getCurrentWorkSpace().addCultureSystem(CultureSystem.deSerialiser(file))
        ' The third flag rebuilds the systems list of the selected workspace, and serialiser
        ' writes the import to disk.
        main.RefreshFrmMainUserWorkSpaceAndData(False, False, True, False, False, False)
        main.users.serialiser()

        Assert.Equal({"SdC test"}, window.ListBoxWorkSpaceCulturalSystem.Items.Cast(Of String)())
        Dim imported As CultureSystem = main.getCurrentWorkSpace().getWorkSpaceCulturalSystem("SdC test")
        ' The harvest's yield and crop name survive the file round trip, which shows the system
        ' was read back, not just listed.
        Assert.Equal(8, imported.itkList(0).harvest_Recolts(0).harvest_Productivity.value)
        Assert.Equal("Blé", imported.itkList(0).harvest_Recolts(0).harvest_Culture.name)
    End Sub

    <Fact>
    Sub ADeletedSystemLeavesTheWorkspace()
        Dim window As frm_main = StartProgram()
        AddCrop("Blé")
        SaveNewSystem("SdC test", "Blé", 8)
        window.ListBoxWorkSpaceCulturalSystem.SelectedItem = "SdC test"
        ' The system is removed by the name selected in the list. The users file must then be
        ' written again to drop it.
        main.getCurrentWorkSpace().culturesSystems.Remove(main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(window.ListBoxWorkSpaceCulturalSystem.SelectedItem.ToString()))
        main.RefreshFrmMainUserWorkSpaceAndData(False, False, False, True, False, False)
        main.users.serialiser()

        Assert.DoesNotContain("SdC test", File.ReadAllText(UsersFile))
    End Sub

    <Fact>
    Sub TheUserLinkShowsThePersonalDataReadOnly()
        Dim window As frm_main = StartProgram()
        ' The view opened from the user link shows the stored data with fields disabled and no
        ' validate button.
        main.users.getCurrentUser.userPersonalData.setEmail("m@x.fr")
        Run(window, "LinkLabelUserName_LinkClicked", Nothing, Nothing)
        Dim view As Frm_userInformations = Application.OpenForms.OfType(Of Frm_userInformations).Last()
        Assert.Equal("shared user", view.TextBoxFirstName.Text)
        Assert.Equal("m@x.fr", view.TextBoxEmail.Text)
        Assert.False(view.TextBoxEmail.Enabled)
        Assert.False(view.ButtonValidateUser.Visible)
        view.Close()
    End Sub

    <Fact>
    Sub TheDocumentationFallbackFolderShipsWithTheProgram()
        StartProgram()
        Assert.True(Directory.Exists(main.repertoireEXE & "/Documents"))
    End Sub

    <Fact>
    Sub AboutShowsTheUserAndTheParametersVersionAndDate()
        Dim window As frm_main = StartProgram()
        ' The about box reads the parameter version and date from Parameters when it opens, so
        ' they are set before the click. The date is shown as day/month/year without leading
        ' zeros, and the user label ends with a space.
        Parameters.version = "3.1"
        Parameters.lastVersionDate = New Date(2024, 3, 5)
        Run(window, "AProposToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Dim about As Frm_SoftwareInformations = Application.OpenForms.OfType(Of Frm_SoftwareInformations).Last()
        Assert.Equal("shared user ", about.LabelUserName.Text)
        Assert.Equal("3.1", about.LabelParametersVersion.Text)
        Assert.Equal("5/3/2024", about.LabelParametersVersionDate.Text)
        ' The program version comes from Application.ProductVersion, apart from the parameter
        ' version.
        Assert.Equal(Application.ProductVersion, about.LabelRotAssolVersion.Text)
        about.Close()
    End Sub

    <Fact>
    Sub TheMailLinksHandTheirAddressToTheShell()
        StartProgram()
        ' A shell script named explorer.exe in a fresh folder appends its arguments to "received".
        ' Putting that folder first in PATH makes the link handlers start it. Writing it with
        ' /bin/sh and chmod assumes a Unix-like host.
        Dim shellFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(shellFolder)
        Dim received As String = Path.Combine(shellFolder, "received")
        File.WriteAllText(Path.Combine(shellFolder, "explorer.exe"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & received & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(shellFolder, "explorer.exe")).WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", shellFolder & ":" & searchPath)
        Try
            Dim about As New Frm_SoftwareInformations()
            about.Show()
            Run(about, "LinkLabelMail_LinkClicked", Nothing, Nothing)
            Run(about, "LinkLabelMail1_LinkClicked", Nothing, Nothing)
            about.Close()
            ' The started processes run on their own, so the test waits up to 50 × 100 ms = 5 s
            ' for both lines.
            For i As Integer = 1 To 50
                If File.Exists(received) AndAlso File.ReadAllLines(received).Length = 2 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' Each link passes "mailto:" followed by its own text, in click order.
            Assert.Equal({"mailto:" & about.LinkLabelMail.Text, "mailto:" & about.LinkLabelMail1.Text}, File.ReadAllLines(received))
        Finally
            ' PATH is restored even when an assertion fails, so later tests start the real
            ' programs.
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
    End Sub

    <Fact>
    Sub WhatWasNotSavedIsGoneAfterARestart()
        StartProgram()
        ' The workspace exists only in memory. The restart reads the users file, so only the
        ' default workspace comes back.
        main.users.getCurrentUser.workSpaceList.Add(New UserWorkSpace("pas enregistré"))
        Dim window As frm_main = StartProgram(firstRun:=False)
        Assert.Equal({"new workSpace"}, window.ListBoxUserWorkspace.Items.Cast(Of String)())
    End Sub

End Class
