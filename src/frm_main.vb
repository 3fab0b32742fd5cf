Imports CalculateurAlsaren.Data
Public Class frm_main

    ''' <summary>
    ''' The Ansi declaration matches the "A" entry point, so strings are marshalled as ANSI.
    ''' </summary>
    Private Declare Ansi Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' Every MDI child is run through its save prompt and then closed. A child is left open only
    ''' when saving a cultural system fails: either no workspace is selected or the overwrite is
    ''' declined. The function returns True only if no MDI child remains afterwards, and callers
    ''' open a new form only in that case.
    ''' </summary>
    Private Function closeChildrenFrame() As Boolean
        Dim returnValue As Boolean = True

        ' MdiChildren returns an array, so closing forms inside this loop does not change the
        ' sequence being enumerated.
        For Each childrenFrame As Form In Me.MdiChildren
            Dim saveSucces As Boolean = True
            ' Forms are told apart by their Name string. A child whose Name matches none of the
            ' three branches is closed without any prompt.
            If childrenFrame.Name = "frm_culturalSystem" Then ' le formulaire est un système de culture
                Dim currentFrmCulturalSystem As frm_culturalSystem = DirectCast(childrenFrame, frm_culturalSystem)
                If currentFrmCulturalSystem.userModificationSinceSave = True Then ' des modifications ont été effectuées
                    If MessageBox.Show("Souhaitez-vous enregistrer le travail effectué sur le système de culture en cours : " + currentFrmCulturalSystem.currentCultureSystem.name + " ?", "Enregistrement du système de culture", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        saveSucces = SaveCulturalSystem(currentFrmCulturalSystem)
                    End If
                End If


            ElseIf childrenFrame.Name = "frm_calculate" Then ' le formulaire est un calcul
                Dim currentFrmCalculate As frm_calculate = DirectCast(childrenFrame, frm_calculate)
                If currentFrmCalculate.userModificationSinceSave = True Then ' le formulaire de calcul a été modifié
                    If MessageBox.Show("Souhaitez-vous enregistrer les résultats de l'évaluation effectuée ?", "Enregistrement des résultats", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim saveDialog As New SaveFileDialog()

                        ' The folder is created first so the dialog can open inside it.
                        If Not System.IO.Directory.Exists(main.repertoireEXE + "\Calcul Alsaren\") Then
                            Dim newDirectory = System.IO.Directory.CreateDirectory(main.repertoireEXE + "\Calcul Alsaren\")
                        End If
                        saveDialog.InitialDirectory = main.repertoireEXE + "\Calcul Alsaren"
                        ' The suffix is year, month and day concatenated as plain numbers, with no
                        ' separator or zero padding.
                        saveDialog.FileName = "calcul Alsaren " & DateTime.Now.Year & DateTime.Now.Month & DateTime.Now.Day
                        saveDialog.Filter = "calcul alsaren(*.cs)|*.cs"
                        Dim result As Windows.Forms.DialogResult = saveDialog.ShowDialog()
                        If result = Windows.Forms.DialogResult.OK Then
                            ' The file name comes from the dialog, and the .cs extension is
                            ' appended by the filter when the user omits it.
                            saveSucces = currentFrmCalculate.currentAlsarenCalcul.serialiser(saveDialog.FileName)
                            If saveSucces Then MsgBox("Les informations du calcul : " + saveDialog.FileName + ", ont été exportées avec succès")
                        End If
                    End If
                End If
            ElseIf childrenFrame.Name = "frm_ParametersManagement" Then ' le formulaire est le paramétrage Alsaren
                Dim currentFrmParamaters As frm_ParametersManagement = DirectCast(childrenFrame, frm_ParametersManagement)
                If currentFrmParamaters.userModificationSinceSave = True Then ' le formulaire de paramétrage a été modifié
                    If MessageBox.Show("Souhaitez-vous enregistrer les modification apportées au paramétrage de : " + main.users.getCurrentUser().getUserPersonalData().firstName + " " + main.users.getCurrentUser().getUserPersonalData().name + " ?", "Enregistrement du paramétrage du calculateur Alsaren", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' This must run before currentAlsarenParameters is read on the next line,
                        ' so that the stored object reflects the edits made on the form.
                        currentFrmParamaters.CreateCurrentAlsarenCultureParameters() ' le paramétrage Alsaren est actualisé en fonction des modifications effectuées sur le formulaire
                        main.users.getCurrentUser().alsarenParameters = currentFrmParamaters.currentAlsarenParameters
                        main.users.serialiser() ' mise à jour du fichier contenant les informations de l'utilisateurs via la sérialisation de l'objet

                    End If
                End If
            End If
            ' Only the cultural system and calculation branches set this to False, when the save
            ' asked for was not made. A cancelled save dialog still closes the calculation.
            If saveSucces = True Then ' si l'operation de sauvegarde s'est bien effectuée ou si l'utilisateur ne souhait pas sauvegarder mais ne veux pas en plus être bloqué dans son instruction de fermeture de fenetre
                childrenFrame.Close()
            End If
        Next
        ' on s'assure si tout s'est bien passé que toutes les frames ont bien été fermées
        If Me.MdiChildren.Length > 0 Then
            returnValue = False
        End If

        Return returnValue
    End Function

    ''' <summary>
    ''' Saves the form's cultural system into the workspace selected in the main window; a system of
    ''' the same name is replaced once the user confirms. Returns False when no workspace is selected
    ''' or the overwrite is declined.
    ''' </summary>
    Public Function SaveCulturalSystem(ByVal currentFrmCulturalSystem As frm_culturalSystem) As Boolean
        Dim saveSucces As Boolean = True
        If main.FrmMain.ListBoxUserWorkspace.SelectedItems.Count = 0 Then ' l'utilisateur n'a pas sélectionné d'espace de travail
            MsgBox("Veuillez sélectionner un espace de travail dans l'interface principale afin d'enregistrer le système de culture")
            saveSucces = False
        Else
            ' Within a workspace, cultural systems are identified by name. The
            ' name lookup decides between adding a new system and replacing an
            ' existing one.
            If main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(currentFrmCulturalSystem.currentCultureSystem.name) Is Nothing Then ' le système de culture n'existe pas dans l'espace de travail

                main.getCurrentWorkSpace().addCultureSystem(currentFrmCulturalSystem.currentCultureSystem)
            Else ' remplacement du système de culture dans l'espace de travail
                If MessageBox.Show("Etes-vous sûr de vouloir écraser les informations du système de culture : " + currentFrmCulturalSystem.currentCultureSystem.name + " ?", "Enregsitrement du système de culture", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The old entry is removed before the new one is added, so the
                    ' workspace holds one system per name.
                    main.getCurrentWorkSpace().culturesSystems.Remove(main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(currentFrmCulturalSystem.currentCultureSystem.name))
                    main.getCurrentWorkSpace().addCultureSystem(currentFrmCulturalSystem.currentCultureSystem)
                Else
                    saveSucces = False
                End If

            End If
            ' This runs whether or not the overwrite was accepted, once a
            ' workspace is selected.
            main.users.serialiser() ' l'objet contenant toutes les données des utilisateurs utilisé pour le calculateur Alsaren est sérialisé, ce qui actualise les données de l'utilisateur
            main.RefreshFrmMainUserWorkSpaceAndData(False, False, True, False, False, False)
        End If
        Return saveSucces
    End Function

    Private Sub ButtonUserChoicDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUserChoicDescription.Click
        ' SelectedItems(0) requires a selection. The timer enables this button only when exactly
        ' one system is selected in a selected workspace.
        If closeChildrenFrame() Then
            Me.DisplayFrmCulturalSystem(main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(ListBoxWorkSpaceCulturalSystem.SelectedItems(0)), frm_culturalSystem.getAllCategories())

            ' Highlights the description mode and greys out the other two mode buttons.
            ButtonUserChoicDescription.BackColor = System.Drawing.Color.GreenYellow()
            ButtonUserChoicEvaluation.BackColor = System.Drawing.Color.LightGray
            ButtonUserChoicAlsarenParameters.BackColor = System.Drawing.Color.LightGray
        End If
    End Sub

    Private Sub ButtonCulturalSystemVisualisation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCulturalSystemVisualisation.Click
        If closeChildrenFrame() Then
            Me.DisplayFrmCulturalSystem(main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(ListBoxWorkSpaceCulturalSystem.SelectedItems(0)), frm_culturalSystem.getAllCategories())
            ButtonUserChoicDescription.BackColor = System.Drawing.Color.GreenYellow()
            ButtonUserChoicEvaluation.BackColor = System.Drawing.Color.LightGray
        End If
    End Sub
    ''' <summary>
    ''' The save prompts run first. The evaluation form opens and its button is highlighted only if
    ''' every child closed.
    ''' </summary>
    Private Sub ButtonUserChoicEvaluation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUserChoicEvaluation.Click
        Dim closeFrameSucces = closeChildrenFrame()
        If closeFrameSucces Then
            DisplayFrmCalculate()
            ButtonUserChoicDescription.BackColor = System.Drawing.Color.LightGray()
            ButtonUserChoicEvaluation.BackColor = System.Drawing.Color.GreenYellow
            ButtonUserChoicAlsarenParameters.BackColor = System.Drawing.Color.LightGray


        End If

    End Sub


#Region "fonctions d'affichage de Frms"
    ''' <summary>
    ''' Closes the children without prompts, then opens the parameter form on the current user's
    ''' parameters.
    ''' </summary>
    Public Sub DisplayFrmParameters()
        ' ON ferme d'abord toutes les fenetres meres filles de la fenetre principale
        closeFrame()

        ' puis on affiche le nouveau formulaire
        Dim childForm As New frm_ParametersManagement(main.users.getCurrentUser().alsarenParameters)
        childForm.MdiParent = Me
        childForm.Show()
    End Sub


    ''' <summary>
    ''' Closes every child without the save prompts of closeChildrenFrame. The Display methods
    ''' ignore its result and open their form anyway.
    ''' </summary>
    Private Function closeFrame() As Boolean
        For Each childrenFrame As Form In Me.MdiChildren
            childrenFrame.Close()
        Next
        If Me.MdiChildren.Length > 0 Then
            Return False
        End If
        Return True
    End Function

    Sub DisplayFrmCulturalSystem(ByRef currentCulturalSystem As Data.CultureSystem, ByVal itkGroupDisplayed As List(Of String))


        ' ON ferme d'abord toutes les fenetres meres filles de la fenetre principale
        closeFrame()
        ' puis on affiche le nouveau formulaire
        Dim childForm As New frm_culturalSystem(currentCulturalSystem, itkGroupDisplayed)
        childForm.MdiParent = Me
        childForm.Show()
    End Sub

    ''' <summary>
    ''' InputBox returns "" on cancel and also on empty input, so both are treated as a
    ''' cancellation.
    ''' </summary>
    Sub DisplayFrmCulturalSystem()
        ' ON ferme d'abord toutes les fenetres meres filles de la fenetre principale
        closeFrame()

        ' puis on affiche le nouveau formulaire
        Dim nameAsk As String = InputBox(" Choisissez un Nom pour ce système de culture", "Nouveau système de culture", "new cultural system")

        If nameAsk = "" Then ' l'utilisateur a cliqué sur annuler
            MsgBox("Nouveau système de culture annulé")

        Else
            ' l'utilisateur a choisi un nouveau nom pour le système de culture
            ' on vérifie que ce nom n'a pas dejà été pris
            For Each itemInListBox In Me.ListBoxWorkSpaceCulturalSystem.Items ' verification de l'unikicité du nom
                If nameAsk = itemInListBox Then
                    MsgBox("Ce système de culture culture existe déjà")
                    ' la creation est annulée
                    Exit Sub
                End If
            Next
            ' le nom est unique donc on crée le système de culture
            Dim NewCulturalSystemSelected As Data.CultureSystem = New Data.CultureSystem()
            NewCulturalSystemSelected.name = nameAsk
            ' The new system starts with one empty Itk, so it is never opened with an empty itk
            ' list. It is not added to the workspace in this method.
            NewCulturalSystemSelected.itkList.Add(New Data.Itk())

            Dim childForm As New frm_culturalSystem(NewCulturalSystemSelected, frm_culturalSystem.getAllCategories())

            childForm.MdiParent = Me
            childForm.Show()
        End If

    End Sub
    ''' <summary>
    ''' The duplicate gets a fresh CultureSystem with a user-chosen name. The same cancel and
    ''' unique-name rules apply as for creation.
    ''' </summary>
    Sub DisplayDuplicatedFrmCulturalSystem(ByVal currentCulturalSystem As CultureSystem, ByVal itkGroupDisplayed As List(Of String))
        ' ON ferme d'abord toutes les fenetres meres filles de la fenetre principale
        closeFrame()

        ' puis on affiche le nouveau formulaire
        Dim nameAsk As String = InputBox(" Choisissez un nouveau nom pour dupliquer ce système de culture", "", "")

        If nameAsk = "" Then ' l'utilisateur a cliqué sur annuler
            MsgBox("Nouveau système de culture annulé")

        Else
            ' l'utilisateur a choisi un nouveau nom pour le système de culture
            ' on vérifie que ce nom n'a pas dejà été pris
            For Each itemInListBox In Me.ListBoxWorkSpaceCulturalSystem.Items ' verification de l'unikicité du nom
                If nameAsk = itemInListBox Then
                    MsgBox("Ce système de culture existe déjà")
                    ' la creation est annulée
                    Exit Sub
                End If
            Next
            ' le nom est unique donc on crée le système de culture
            Dim duplicatedCultureSystemSelected As Data.CultureSystem = New Data.CultureSystem()
            duplicatedCultureSystemSelected.name = nameAsk
            duplicatedCultureSystemSelected.itkList = currentCulturalSystem.itkList

            Dim childForm As New frm_culturalSystem(duplicatedCultureSystemSelected, frm_culturalSystem.getAllCategories())

            childForm.MdiParent = Me
            childForm.Show()
        End If
    End Sub
    Sub DisplayFrmCalculate()
        ' ON ferme d'abord toutes les fenetres meres filles de la fenetre principale
        closeFrame()

        ' puis on affiche le nouveau formulaire
        Dim childForm As New frm_calculate()
        childForm.MdiParent = Me
        childForm.Show()
    End Sub

    ''' <summary>
    ''' Opened modally, so the main window waits until user administration is closed.
    ''' </summary>
    Sub DisplayFrmUserAdministration()
        ' ON affiche le nouveau formulaire
        Dim childForm As New Frm_userAdministration()
        childForm.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' The users are loaded before ActualizeParametersVersion and the refresh, which both read the
    ''' current user.
    ''' </summary>
    Private Sub frm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On vérifie que le system d'exploitation est bien reglé sur les paramétrages par défaut : point en decimanle:
        Dim regionalParameters As Boolean = Utilities.GeneralInfo.CheckRegionalOptionsPoint()

        ' on charge tout les users crees
        If System.IO.File.Exists(main.repertoireEXE + "\UsersInformations.ui") Then
            main.users = Data.Users.deSerialiser()

            ' A Nothing result means the file exists but could not be read. If the reset is
            ' declined, users stays Nothing and the startup continues.
            If main.users Is Nothing Then ' si le fichier de paramétrage ne peut plus etre lu par le logiciel

                MsgBox("il est possible que vous ne disposiez pas des droits de contrôle sur le dossier d'installation de l'outil, Veuillez vérifier que vous détenez le contrôle total du dossier d'installation de l'outil")
                ' problème lors de la lecture des paramétrage utilisateurs 
                Dim result As Windows.Forms.DialogResult = MessageBox.Show("Un problème est survenu lors du chargement de vos informations personnelles, la nouvelle version de l'outil n'est plus compatible, voulez-vous réinitialiser vos informations personnelles ?", "Nouvelle version de l'outil : Problème détecté !", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If result = Windows.Forms.DialogResult.Yes Then ' l'utilisateur a choisi de réinitialiser le objet contenant les informations de l'utilisateur
                    main.users = New Users()
                    ' The reset user is saved first and then selected by the same name, "new
                    ' user".
                    main.users.addUser(New UserInformations(New UserPersonnalData(True, "new user", "new", "", "", "", "", DateTime.Now)))
                    main.users.serialiser()
                    main.users.selectUser("new user")
                End If

            End If
            ' le chargement s'est bien déroulé
            System.Console.WriteLine("chargement des informations des utilisateurs")
        Else
            ' First run, with no users file: a single "shared user" is created and written
            ' immediately.
            main.users = New Users()
            main.users.addUser(New UserInformations("shared user"))
            Dim creationFile As Boolean = main.users.serialiser()

            If creationFile = False Then
                MsgBox("il est possible que vous ne disposiez pas des droits de contrôle sur le dossier d'installation de l'outil")
            End If

            System.Console.WriteLine("première utilisation du calculateur Alsaren, Création du fichier contenant les informations des utilisateurs")
        End If
        ' on vérifie suite au chargement des informations de l'utilisateur qu'un utilisateur a bien été créé
        If main.users Is Nothing Then
            ' les informations des utilisateurs n'ont pas pu être chargées ni réinitialisées
        Else
            ' ActualizeParametersVersion dereferences getCurrentUser() without checking it, so it
            ' is called only when a current user exists.
            If main.users.getCurrentUser() Is Nothing Then
                MsgBox("Veuillez sélectionner ou créer un utilisateur")
            Else ' un utilisateur est déjà sélectionné ou par défaut c'est 'shared user' qui est sélectionné

                ' on actualise les informations de paramétage affichées sur l'interface principale
                ActualizeParametersVersion()

            End If
        End If
        ' le titre de l'interface principale est actualisé avec la version du logiciel
        Me.Text = " Calculateur Alsaren, version : " + System.Windows.Forms.Application.ProductVersion


        ' on actualise les informations relatives aux utilisateurs: données et espaces de travail affichés sur l'interface principale
        main.RefreshFrmMainUserWorkSpaceAndData(True, False, False, False, False, False)

    End Sub
    ''' <summary>
    ''' fonction actualisant l'affichage des informations de paramétrage Alsaren de l'interface principale 
    ''' Elle prend en compte les informations vu dans les paramètres actuellement sélectionnés
    ''' </summary>
    Public Sub ActualizeParametersVersion()

        ' on mes à jours l'affichage lié à la version du paramétrage du calculateur
        Dim firstNameUserLastUpdate As String
        Dim lastNameUserLastUpdate As String


        ' String.Count here is the character count. A name of 0 or 1 character shows as empty: "A"
        ' gives "", "Al" is kept.
        Dim contentLinkLabelSofwareParametersVersion As String = "Paramètres : " + main.users.getCurrentUser().alsarenParameters.version
        firstNameUserLastUpdate = ""
        If main.users.getCurrentUser().alsarenParameters.lastUserExportationFistName.Count > 1 Then
            firstNameUserLastUpdate = main.users.getCurrentUser().alsarenParameters.lastUserExportationFistName
        End If
        lastNameUserLastUpdate = ""
        If main.users.getCurrentUser().alsarenParameters.lastUserExportationLastName.Count > 1 Then
            lastNameUserLastUpdate = main.users.getCurrentUser().alsarenParameters.lastUserExportationLastName
        End If


        Me.LinkLabelSofwareParametersVersion.Text = contentLinkLabelSofwareParametersVersion
        ' Tooltip text has the form "first last MAJ : date". An empty name leaves leading spaces.
        Me.ToolTiptiptool.SetToolTip(Me.LinkLabelSofwareParametersVersion, firstNameUserLastUpdate & " " & lastNameUserLastUpdate & " MAJ : " & main.users.getCurrentUser().alsarenParameters.lastVersionDate)


    End Sub
    ''' <summary>
    ''' The workspace is added to the user's list before the naming dialog opens, and removed again
    ''' when the dialog is closed without validating a name. Nothing is serialised here.
    ''' </summary>
    Private Sub ButtonAddWorkspace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddWorkspace.Click
        ' on créer le nouvel espace de travail dans le logiciel

        Dim newWorkSpace As UserWorkSpace = New UserWorkSpace()
        main.users.getCurrentUser().workSpaceList.Add(newWorkSpace)
        ' on lui donne un nom et une description
        Dim frmWorkSpaceDesign As Frm_WorkSpaceManagement = New Frm_WorkSpaceManagement(newWorkSpace)
        If frmWorkSpaceDesign.ShowDialog() <> DialogResult.OK Then main.users.getCurrentUser().workSpaceList.Remove(newWorkSpace)

        ' on actualise l'affichage
        main.RefreshFrmMainUserWorkSpaceAndData(False, False, False, True, False, False)


    End Sub


    Private Sub ButtonDelWorkspace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelWorkspace.Click

        If MessageBox.Show("Etes-vous sûr de supprimer l'espace de travail : " + main.getCurrentWorkSpace().getName() + " ?", "Suppression d'un espace de travail", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The list change is not serialised in this handler.
            main.users.getCurrentUser().workSpaceList.Remove(getCurrentWorkSpace())
            ' on actualise l'affichage
            RefreshFrmMainUserWorkSpaceAndData(False, False, False, True, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Unsaved children are offered a save before the user administration dialog opens. The dialog
    ''' does not open if any child stays open.
    ''' </summary>
    Private Sub UserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserToolStripMenuItem.Click
        ' on ferme toutes les fenetres meres filles
        Dim closeFrameSucces = closeChildrenFrame()

        If closeFrameSucces Then
            ' on affiche le nouveau formulaire
            DisplayFrmUserAdministration()
        End If
    End Sub

    Private Sub ButtonAddCulturalSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNewCulturalSystem.Click
        If closeChildrenFrame() Then
            DisplayFrmCulturalSystem()
        End If

    End Sub

    ''' <summary>
    ''' Uses SelectedItem. The timer enables export only when exactly one system is selected.
    ''' </summary>
    Private Sub ButtonSaveCulturalSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportCulturalSystem.Click
        ' on récupère le système de culture sélectionné
        ExportCulturalSystem(main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(Me.ListBoxWorkSpaceCulturalSystem.SelectedItem.ToString()))
    End Sub

    ''' <summary>
    ''' Writes the cultural system to a .sdc file that the user names, in the "systèmes de culture"
    ''' folder.
    ''' </summary>
    Public Sub ExportCulturalSystem(ByVal currentCultureSystem As Data.CultureSystem)
        Dim saveDialog As New SaveFileDialog()

        ' exportation de fichier : sauvegarde dans le dossier systèmes de culture
        ' creation du dossier si il n'existe pas
        If Not System.IO.Directory.Exists(main.repertoireEXE + "\systèmes de culture\") Then
            Dim newDirectory = System.IO.Directory.CreateDirectory(main.repertoireEXE + "\systèmes de culture\")
        End If
        saveDialog.InitialDirectory = main.repertoireEXE + "\systèmes de culture"
        saveDialog.FileName = currentCultureSystem.getName()
        saveDialog.Filter = "syst de cult(*.sdc)|*.sdc"
        Dim result As Windows.Forms.DialogResult = saveDialog.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            If currentCultureSystem.serialiser(saveDialog.FileName) Then MsgBox("Le système de culture : " + saveDialog.FileName + ", a été exporté avec succès")
        End If

    End Sub

    ''' <summary>
    ''' Any exception from the dialog, the deserialisation or the serialisation is shown as the full
    ''' exception text.
    ''' </summary>
    Private Sub ButtonImportCulturalSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportCulturalSystem.Click
        ' ouverture de la fenetre windows de recherche de fichier

        Try
            Dim openDialog As New OpenFileDialog()
            ' si le dossier de base de l'utilisateur n'existe pas, il est crée
            If Not System.IO.Directory.Exists(main.repertoireEXE + "\systèmes de culture") Then
                Dim directoryRoot As System.IO.DirectoryInfo = System.IO.Directory.CreateDirectory(main.repertoireEXE + "\systèmes de culture")
            End If
            openDialog.InitialDirectory = main.repertoireEXE + "\systèmes de culture"

            openDialog.Filter = "syst de cult(*.sdc)|*.sdc"

            Dim result As DialogResult
            result = openDialog.ShowDialog()

            ' traitement après : seulement si l'utilisateur ne clique pas sur annuler
            If result = System.Windows.Forms.DialogResult.OK Then
                Dim echangeCulture = CultureSystem.deSerialiser(openDialog.FileName)

                ' on ajoute le nouveau système de culture à l'espace de travail en cours
                main.getCurrentWorkSpace().addCultureSystem(echangeCulture)
                ' on actualise l'affichage
                main.RefreshFrmMainUserWorkSpaceAndData(False, False, True, False, False, False)

                'on serialise le tout
                main.users.serialiser()

            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    Private Sub ButtonDelCulturalSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelCulturalSystem.Click

        If MessageBox.Show("Etes-vous sûr de supprimer le système de culture : " + main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(Me.ListBoxWorkSpaceCulturalSystem.SelectedItem.ToString()).getName() + " ?", "Suppression d'un système de culture", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' SelectedItem is the first selected name. Only that system is removed, even when the
            ' timer has enabled deletion for several selected systems.
            main.getCurrentWorkSpace().culturesSystems.Remove(main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(Me.ListBoxWorkSpaceCulturalSystem.SelectedItem.ToString()))
            ' The workspace is captured before the refresh, so that the same workspace can be
            ' selected again by name afterwards.
            Dim currentWorkSpace As UserWorkSpace = main.getCurrentWorkSpace()
            ' on actualise l'affichage
            RefreshFrmMainUserWorkSpaceAndData(False, False, False, True, False, False)
            ' on serialise le tout
            main.users.serialiser()
            ' on séléctionne de nouveau l'espace qui était sélectionné avant
            setWorkSpaceSelected(currentWorkSpace.name)
        End If


    End Sub
    ''' <summary>
    ''' Selects a workspace by its displayed name. With duplicate names the last match wins. An
    ''' unknown name falls back to index 0, and an empty list selects nothing. Setting SelectedIndex
    ''' raises SelectedIndexChanged, which triggers a refresh.
    ''' </summary>
    Private Sub setWorkSpaceSelected(ByVal workSpaceName As String)
        Dim indexOfWorkSpace As Integer = -1
        For i As Integer = 0 To Me.ListBoxUserWorkspace.Items.Count - 1 'on parcour les cases
            If Me.ListBoxUserWorkspace.Items(i) = workSpaceName Then
                indexOfWorkSpace = i
            End If
        Next

        If indexOfWorkSpace = -1 Then
            ' on ne sélectionne rien ici : soit la liste ne contient aucun element, dans ce cas il ne faut pas planter
            ' soit - par sécurité : toujours sélectioner le premier element dans ce cas
            If Me.ListBoxUserWorkspace.Items.Count > 0 Then Me.ListBoxUserWorkspace.SelectedIndex = 0
        Else
            Me.ListBoxUserWorkspace.SelectedIndex = indexOfWorkSpace
        End If
    End Sub
    
    ''' <summary>
    ''' The enabled state of the buttons is recomputed on every tick from the current selections and
    ''' from the first MDI child only. When systems are selected but no child is open, the transfer
    ''' button is disabled.
    ''' </summary>
    Private Sub TimerRefreshButton_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefreshButton.Tick
        ' cette fonction est executée à chaque tick du timer : elle permet de verifier en temps réel l'état du formulaire
        ' on s'assure de modifier la visibilité des boutons en fonction des séléctions de system de cultures
        ' creation du switch typique d'un automate pour afficher chaque etat du formulaire
        ' on vérifie le punt 1 de chaque etat, puis le point 2 ...
        If Me.ListBoxWorkSpaceCulturalSystem.SelectedItems.Count > 0 Then ' des elements actuellement sélectionnés dans la liste des systèmes de culture
            If Me.MdiChildren.Count > 0 Then
                If Me.MdiChildren.ElementAt(0).Name = "frm_culturalSystem" Then  ' une autre frame après la fenetre principale
                    'on ne peut rien faire avec les elements selectionnés
                    Me.ButtonCulturalSystemTransfert.Enabled = False
                ElseIf Me.MdiChildren.ElementAt(0).Name = "frm_calculate" Then
                    'on peut créer une alternative avec le système de culture sélectionné
                    Me.ButtonCulturalSystemTransfert.Enabled = True
                Else
                    Me.ButtonCulturalSystemTransfert.Enabled = False
                End If
            Else
                Me.ButtonCulturalSystemTransfert.Enabled = False
            End If


            ' With exactly one system selected and an evaluation open, export and delete are
            ' disabled. With any other child, or no child at all, both are enabled.
            If Me.ListBoxWorkSpaceCulturalSystem.SelectedItems.Count = 1 Then
                If Me.MdiChildren.Count > 0 Then
                    If Me.MdiChildren.ElementAt(0).Name = "frm_calculate" Then

                        ' une seules frame dans le system
                        ' on ne peut pas supprimer l'element
                        ' on empechera bien sur sa supression du workspace dans une autre fonction

                        'on ne peut pas exporter l'element
                        Me.ButtonExportCulturalSystem.Enabled = False
                        'on ne peut pas supprimer l'element
                        Me.ButtonDelCulturalSystem.Enabled = False


                    Else  ' une autre frame après la fenetre principale
                        'on peut exporter l'element
                        Me.ButtonExportCulturalSystem.Enabled = True
                        'on peut supprimer l'element
                        Me.ButtonDelCulturalSystem.Enabled = True

                    End If
                Else ' lles seules fenetres existantes sont les filles de la fenetre principale
                    'on peut exporter l'element
                    Me.ButtonExportCulturalSystem.Enabled = True
                    'on peut supprimer l'element
                    Me.ButtonDelCulturalSystem.Enabled = True
                End If
            Else
                'on ne peut pas exporter plusieurs elements
                Me.ButtonExportCulturalSystem.Enabled = False
                'on peut supprimer les elements
                Me.ButtonDelCulturalSystem.Enabled = True

            End If

        Else ' rien n'est actuellement sélectionné dans la liste des systèmes de culture
            'on ne peut rien transférer
            Me.ButtonCulturalSystemTransfert.Enabled = False
            'on ne peut rien supprimer
            Me.ButtonDelCulturalSystem.Enabled = False
            'on ne peut rien exporter
            Me.ButtonExportCulturalSystem.Enabled = False

        End If
        ' on vérifie le punt 2 de chaque etat, puis le point 3 ...

        If Me.ListBoxUserWorkspace.SelectedItems.Count = 1 Then ' un espace de travail est actuellement sélectionné
            ' on s'assure que l'on a juste un element qui est seléctionné
            If Me.ListBoxWorkSpaceCulturalSystem.SelectedItems.Count = 1 Then
                'on peut consulter un system de culture
                Me.ButtonCulturalSystemVisualisation.Enabled = True
                Me.ButtonUserChoicDescription.Enabled = True
            Else
                'on ne peut pas consulter un system de culture
                Me.ButtonCulturalSystemVisualisation.Enabled = False
                Me.ButtonUserChoicDescription.Enabled = False

            End If
            ' Duplication requires exactly one selected system, whether or not a child is open.
            If Me.MdiChildren.Count > 0 Then  'une fenetre fille existe

                If Me.ListBoxWorkSpaceCulturalSystem.Items.Count = 0 Then ' aucun system de culture existe dans l'espace de travail actuel

                    Me.ButtonNewCulturalSystem.Enabled = True
                    'on peut importer de systèmes de culture à partir de system
                    Me.ButtonImportCulturalSystem.Enabled = True
                    'on ne peut pas dupliquer un système de culture
                    Me.ButtonDuplicateCulturalSystem.Enabled = False
                Else
                    Me.ButtonNewCulturalSystem.Enabled = True
                    'on peut importer de systèmes de culture à partir de system
                    Me.ButtonImportCulturalSystem.Enabled = True
                    'on peut dupliquer un système de culture
                    Me.ButtonDuplicateCulturalSystem.Enabled = (Me.ListBoxWorkSpaceCulturalSystem.SelectedItems.Count = 1)
                End If


            Else  ' aucune autre fenetre fille n'existe
                'on peut créer un nouveau système de culture
                Me.ButtonNewCulturalSystem.Enabled = True
                'on peut importer de systèmes de culture à partir de system
                Me.ButtonImportCulturalSystem.Enabled = True
                If Me.ListBoxWorkSpaceCulturalSystem.SelectedItems.Count = 1 Then
                    'on peut dupliquer un système de culture
                    Me.ButtonDuplicateCulturalSystem.Enabled = True
                Else
                    'on ne peut pas dupliquer un système de culture
                    Me.ButtonDuplicateCulturalSystem.Enabled = False
                End If
            End If
        Else ' aucun espace de travail n'est actuellement sélectionné
            'on ne peut pas créer de nouveau système de culture
            Me.ButtonNewCulturalSystem.Enabled = False
            'on ne peut pas importer de systèmes de culture à partir de system
            Me.ButtonImportCulturalSystem.Enabled = False
            'on ne peut pas dupliquer un système de culture
            Me.ButtonDuplicateCulturalSystem.Enabled = False
            'on ne peut pas consulter un système de culture
            Me.ButtonCulturalSystemVisualisation.Enabled = False
            Me.ButtonUserChoicDescription.Enabled = False
        End If

    End Sub
   
    Private Sub ButtonCulturalSystemAddCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCulturalSystemTransfert.Click
        ' verification du formulaire devant être mis à jours
        ' Si c'est un calcul (frm_calculate) on ajoute le system directement
        ' Si c'est un changement de system de culture (frm_culturalsys) on reconstruit la fenetre en changeant le system actuel et en l'affichant
        If Me.MdiChildren.ElementAt(0).Name = "frm_calculate" Then ' la fenetre devant être mise à jour est un calcul 
            Dim frameCalculate As frm_calculate = DirectCast(Me.MdiChildren.ElementAt(0), frm_calculate)


            For Each culturalSystemNameSelected As String In ListBoxWorkSpaceCulturalSystem.SelectedItems
                Dim culturalSystemSelected As CultureSystem = main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(culturalSystemNameSelected)
                ' The flag is cleared on the workspace's own object before it is added to the
                ' calculation list.
                culturalSystemSelected.isCultureSystemRef = False
                ' en concordance avec le bouton ajout de système de culture de la fenetre de calculate, l'option d'ajout ou non des calculs à partir 
                'du système de culture introduit n'existe plus : les itks sont toujours ajoutés

                frameCalculate.currentAlsarenCalcul.culturesSystemsList.Add(culturalSystemSelected)

            Next
            ' Called once after all the selected systems have been added.
            frameCalculate.RefreshCulturalSystems()

        End If

        If Me.MdiChildren.ElementAt(0).Name = "frm_culturalSystem" Then ' la fenetre devant être mise à jour est un système de culture
            Dim frameFrmCulturalSystem As frm_culturalSystem = DirectCast(Me.MdiChildren.ElementAt(0), frm_culturalSystem)
            ' on ferme la fenetre et on en ouvre une autre
            frameFrmCulturalSystem.Close()
            ' The previous form is closed without the save prompt before the selected system is
            ' opened.
            FrmMain.DisplayFrmCulturalSystem((main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(ListBoxWorkSpaceCulturalSystem.SelectedItems(0).ToString())), frameFrmCulturalSystem.getAllCategories())

        End If


    End Sub
    ''' <summary>
    ''' This also fires for selections made in code, such as in setWorkSpaceSelected.
    ''' </summary>
    Private Sub ListBoxUserWorkspace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxUserWorkspace.SelectedIndexChanged


        main.RefreshFrmMainUserWorkSpaceAndData(False, False, True, False, False, False)

    End Sub


    Private Sub frm_main_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' On actualise les sous fenetres enfants de la fenetre principale afin que tout soit toujours visible
        Me.PanelMainWorkSpace.Size = New System.Drawing.Size(Me.PanelMainWorkSpace.Size.Width, Me.Size.Height - 56)
        Me.ListBoxWorkSpaceCulturalSystem.Size = New System.Drawing.Size(Me.ListBoxWorkSpaceCulturalSystem.Size.Width, Me.Size.Height - 530)
        If Me.MdiChildren.Count > 0 Then
            If Me.MdiChildren.ElementAt(0).Name = "frm_calculate" Then ' la fenetre devant être mise à jour est un calcul
                Dim frameCalculate As frm_calculate = DirectCast(Me.MdiChildren.ElementAt(0), frm_calculate)

                ' The list views are widened to the window width minus 294, and the side buttons
                ' are kept 58 from the right edge.
                frameCalculate.ListViewCultureSystemsAlternative.Size = New System.Drawing.Size(Me.Size.Width - 294, frameCalculate.ListViewCultureSystemsAlternative.Size.Height)
                frameCalculate.ListViewCulturalSystemReference.Size = New System.Drawing.Size(Me.Size.Width - 294, frameCalculate.ListViewCulturalSystemReference.Size.Height)
                frameCalculate.ButtonAddCultureSystem.Location = New Point(Me.Size.Width - 58, frameCalculate.ButtonAddCultureSystem.Location.Y)
                frameCalculate.ButtonDelCultureSystemAlternative.Location = New Point(Me.Size.Width - 58, frameCalculate.ButtonDelCultureSystemAlternative.Location.Y)
                frameCalculate.ButtonDelCultureSystemRef.Location = New Point(Me.Size.Width - 58, frameCalculate.ButtonDelCultureSystemRef.Location.Y)

                frameCalculate.TabControlIndicatorsResults.Size = New System.Drawing.Size(Me.Size.Width - 333, Me.Size.Height - 321)
                ' changement de taille automatique de tout les tabitems du tabcontroll de la fenetre frm_calculate
                ' on ajoute une ligne de code pour nommer tout les ListViews des tabpages par ListView .... avec .... lenom du tab associé
                Dim controllTabItem As TabPage
                Dim controllItemTabItem As Control
                ' Only controls placed directly on a tab page whose Name contains "ListView" are
                ' resized. New result lists must follow that naming to grow with the window.
                For Each controllTabItem In frameCalculate.TabControlIndicatorsResults.TabPages
                    For Each controllItemTabItem In controllTabItem.Controls
                        If controllItemTabItem.Name.Contains("ListView") Then
                            controllItemTabItem.Size = New System.Drawing.Size(Me.Size.Width - 353, Me.Size.Height - 359)
                        End If
                    Next
                Next

                frameCalculate.ButtonImportResults.Location = New Point(Me.Size.Width - 92, frameCalculate.ButtonImportResults.Location.Y)
                frameCalculate.ButtonSaveResults.Location = New Point(Me.Size.Width - 92, frameCalculate.ButtonSaveResults.Location.Y)
                frameCalculate.ButtonDisplayExcelResults.Location = New Point(Me.Size.Width - 92, frameCalculate.ButtonDisplayExcelResults.Location.Y)
                frameCalculate.ButtonReportVisualization.Location = New Point(Me.Size.Width - 92, frameCalculate.ButtonReportVisualization.Location.Y)
                frameCalculate.ButtonConsultUserModifications.Location = New Point(Me.Size.Width - 92, frameCalculate.ButtonConsultUserModifications.Location.Y)

            ElseIf Me.MdiChildren.ElementAt(0).Name = "frm_culturalSystem" Then ' la fenetre devant être mise à jour est un système de culture
                Dim frameFrmCulturalSystem As frm_culturalSystem = DirectCast(Me.MdiChildren.ElementAt(0), frm_culturalSystem)
            ElseIf Me.MdiChildren.ElementAt(0).Name = "frm_ParametersManagement" Then ' la fenetre devant être mise à jour est un paramétrage
                Dim frameParameters As frm_ParametersManagement = DirectCast(Me.MdiChildren.ElementAt(0), frm_ParametersManagement)
                ' The parameter controls are sized relative to TabControlParameters, so that
                ' control must be resized first.
                frameParameters.TabControlParameters.Size = New System.Drawing.Size(Me.Size.Width - 262, Me.Size.Height - 184)
                frameParameters.DataGridViewCulturesParameters.Size = New System.Drawing.Size(frameParameters.TabControlParameters.Size.Width - 20, frameParameters.TabControlParameters.Size.Height - 68)
                frameParameters.ListViewIntermediateCulturesParameters.Size = New System.Drawing.Size(frameParameters.ListViewIntermediateCulturesParameters.Size.Width, frameParameters.TabControlParameters.Size.Height - 38)
                frameParameters.ButtonCultureParameterDelete.Location = New System.Drawing.Size(frameParameters.ButtonCultureParameterDelete.Location.X, frameParameters.TabControlParameters.Size.Height - 55)
                frameParameters.ButtonCultureParameterDuplicate.Location = New System.Drawing.Size(frameParameters.ButtonCultureParameterDuplicate.Location.X, frameParameters.TabControlParameters.Size.Height - 55)
                frameParameters.ButtonCultureParameterAdd.Location = New Size(frameParameters.ButtonCultureParameterAdd.Location.X, frameParameters.TabControlParameters.Size.Height - 55)
                frameParameters.ButtonExplanationCalculCoeffK.Location = New Size(frameParameters.ButtonExplanationCalculCoeffK.Location.X, frameParameters.TabControlParameters.Size.Height - 58)
            End If
        End If

    End Sub


#Region "Gestion des menus "
    ''' <summary>
    ''' The menu entries go through closeChildrenFrame and open their form only if every child
    ''' closed.
    ''' </summary>
    Private Sub GestionDesParamètresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestionDesParamètresToolStripMenuItem.Click
        ' on ferme toutes les fenetres meres filles
        Dim closeFrameSucces = closeChildrenFrame()

        If closeFrameSucces Then
            ' on affiche le nouveau formulaire
            DisplayFrmParameters()
        End If

    End Sub

    Private Sub CréerUnNouveauSystèmeDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CréerUnNouveauSystèmeDeToolStripMenuItem.Click
        ' on ferme toutes les fenetres meres filles
        Dim closeFrameSucces = closeChildrenFrame()

        If closeFrameSucces Then
            ' on affiche le nouveau formulaire
            DisplayFrmCulturalSystem()
        End If

    End Sub

    Private Sub LancerUnCalculToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LancerUnCalculToolStripMenuItem.Click
        ' on ferme toutes les fenetres meres filles
        Dim closeFrameSucces = closeChildrenFrame()

        If closeFrameSucces Then
            ' on affiche le nouveau formulaire
            DisplayFrmCalculate()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opened modeless, on the user current at the time of the click.
    ''' </summary>
    Private Sub LinkLabelUserName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelUserName.LinkClicked
        Dim currentUser As Data.UserInformations = main.users.getCurrentUser()

        Dim frameUserInformations As New Frm_userInformations(currentUser, False, False)
        frameUserInformations.Show()
    End Sub


    Private Sub ListBoxWorkSpaceCulturalSystem_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxWorkSpaceCulturalSystem.DoubleClick
        ' A double-click opens a system only when exactly one is selected.
        If Me.ListBoxWorkSpaceCulturalSystem.SelectedItems.Count = 1 AndAlso closeChildrenFrame() Then    'double click (equivaut au bouton de visualisation d'un système de culture)
            Me.DisplayFrmCulturalSystem(main.getCurrentWorkSpace().getWorkSpaceCulturalSystem(ListBoxWorkSpaceCulturalSystem.SelectedItems(0)), frm_culturalSystem.getAllCategories())
            ButtonUserChoicDescription.BackColor = Color.GreenYellow
            ButtonUserChoicEvaluation.BackColor = Color.LightGray

        End If


    End Sub

    Private Sub AProposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AProposToolStripMenuItem.Click
        Dim frameAboutSoftware As New Frm_SoftwareInformations()
        frameAboutSoftware.Show()
    End Sub

    ''' <summary>
    ''' The PDF is tried first, then the Word document. The Word attempt runs whether or not the PDF
    ''' attempt raised an exception.
    ''' </summary>
    Private Sub AideDeRotAssolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AideDeRotAssolToolStripMenuItem.Click
        Dim checkWordLauch As Boolean = True
        Dim checkPdfLauch As Boolean = True

        Try
            Dim file As String = main.repertoireEXE + "\Documents\NOTICE DU CALCULATEUR ALSAREN V2.0.pdf"
            ' A null verb uses the file's default action. A show command of 1 opens the window in
            ' its normal state.
            If ShellExecute(Me.Handle.ToInt32(), Nothing, file, "", Nothing, 1) <= 32 Then
                checkPdfLauch = False
            End If

        Catch ex As Exception
            MsgBox("le fichier '.pdf' n'a pas pu s'ouvrir automatiquement, vous ne devez pas posséder Adobe Reader." + vbNewLine + _
                   "Nous allons maintenant tenter d'ouvrir le fichier avec word." + vbNewLine + ex.ToString)
            checkPdfLauch = False
        End Try


        Try
            Dim commencement_app As New Word.Application
            commencement_app.Visible = True
            Dim AutoActiv As Object
            AutoActiv = True
            ' The 3rd positional argument is ReadOnly and the 12th is Visible, both True.
            Dim mydoc As Word.Document = commencement_app.Documents.Open(main.repertoireEXE + "\Documents\NOTICE DU CALCULATEUR ALSAREN V2.0.doc", , True, , , , , , , , , AutoActiv)

            mydoc.Activate()
        Catch ex As Exception
            MsgBox("le fichier word n'a pas pu s'ouvrir automatiquement, vous ne devez pas posséder Word 2003." + vbNewLine + _
                                "L'explorateur va vous proposer d'ouvrir les fichiers vous même." + vbNewLine + ex.ToString)
            checkWordLauch = False
        End Try

        ' The documents folder is opened only when both attempts failed.
        If checkPdfLauch = False And checkWordLauch = False Then
            ' on ouvre le dossier contenant les fichiers
            Shell("explorer.exe """ + main.repertoireEXE + "\Documents""", AppWinStyle.NormalFocus)
        End If
    End Sub

    Private Sub ListBoxWorkSpaceCulturalSystem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxWorkSpaceCulturalSystem.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Duplicates the first selected system.
    ''' </summary>
    Private Sub ButtonDuplicateCulturalSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicateCulturalSystem.Click

        DisplayDuplicatedFrmCulturalSystem(getCurrentWorkSpace().getWorkSpaceCulturalSystem(ListBoxWorkSpaceCulturalSystem.SelectedItems(0)), frm_culturalSystem.getAllCategories())

    End Sub

    ''' <summary>
    ''' Unlike the menu entry, this closes the children without the save prompts before showing the
    ''' parameters.
    ''' </summary>
    Private Sub ButtonUserChoicAlsarenParameters_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUserChoicAlsarenParameters.Click
        ' on change l'affichage coté bouton
        If closeChildrenFrame() Then
            DisplayFrmParameters()
            ButtonUserChoicDescription.BackColor = System.Drawing.Color.LightGray()
            ButtonUserChoicEvaluation.BackColor = System.Drawing.Color.LightGray
            ButtonUserChoicAlsarenParameters.BackColor = System.Drawing.Color.GreenYellow
        End If


    End Sub

    ''' <summary>
    ''' Same behaviour as the parameters button: unsaved children are offered a save and the
    ''' parameters mode is highlighted.
    ''' </summary>
    Private Sub LinkLabelSofwareParametersVersion_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelSofwareParametersVersion.LinkClicked
        If closeChildrenFrame() Then
            DisplayFrmParameters()
            ButtonUserChoicDescription.BackColor = System.Drawing.Color.LightGray()
            ButtonUserChoicEvaluation.BackColor = System.Drawing.Color.LightGray
            ButtonUserChoicAlsarenParameters.BackColor = System.Drawing.Color.GreenYellow
        End If
    End Sub
End Class
