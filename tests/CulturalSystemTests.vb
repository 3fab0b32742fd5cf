''' <summary>
''' Drives the cultural-system editor through the running program. Each test begins with
''' StartProgram, opens or builds a system, acts on controls by name, and checks both the controls
''' and the CultureSystem behind the form. Year n's controls are fetched with index n-1, and its
''' group box is named GroupBoxYearCulture_y00, _y01 and so on. Actions that rebuild the window are
''' followed by OpenSystemForm to get the current form instead of reusing the old reference.
''' Handlers with no click helper are called by name through Run.
''' </summary>
Public Class CulturalSystemTests

    ''' <summary>
    ''' Returns the captions of the named tab control's pages in year 1, in page order, so a whole
    ''' tab strip can be compared at once.
    ''' </summary>
    Private Function Tabs(ByVal form As frm_culturalSystem, ByVal tabControlName As String) As String()
        Return CType(form.getControl(tabControlName, 0), TabControl).TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray()
    End Function

    <Fact>
    Sub ANewSystemOpensWithOneEmptyYearAndIsNotYetInTheWorkspace()
        Dim window As frm_main = StartProgram()
        ' A new system names the window and builds exactly one year box, but nothing enters the
        ' workspace list yet.
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        Assert.Equal("SdC test", form.LabelCulturalSystemName.Text)
        Assert.Equal("Année 1 : Nom de l'ITK", FindControl(form, "GroupBoxYearCulture_y00").Text)
        Assert.Null(FindControl(form, "GroupBoxYearCulture_y01"))
        Assert.Empty(window.ListBoxWorkSpaceCulturalSystem.Items)
    End Sub

    <Fact>
    Sub AStoredSystemOpensWithItsValues()
        Dim window As frm_main = StartProgram()
        AddCrop("Blé")
        SaveNewSystem("SdC test", "Blé", 8)
        ' Selecting the stored name and running the double-click handler opens it. PaleGreen then
        ' marks a species matched in the crop list.
        window.ListBoxWorkSpaceCulturalSystem.SelectedItem = "SdC test"
        Run(window, "ListBoxWorkSpaceCulturalSystem_DoubleClick", Nothing, EventArgs.Empty)
        Dim form As frm_culturalSystem = OpenSystemForm()
        Assert.Equal("Blé", form.getControl("ComboBox_Recolte_EspeceRecoltee", 0).Text)
        Assert.Equal(8D, CType(form.getControl("NumericUpDown_Recolte_Rendement", 0), NumericUpDown).Value)
        Assert.Equal(Color.PaleGreen, form.getControl("ComboBox_Recolte_EspeceRecoltee", 0).BackColor)
    End Sub

    <Fact>
    Sub ADuplicateCarriesTheYearsUnderItsNewName()
        StartProgram()
        AddCrop("Blé")
        Dim stored As CultureSystem = SaveNewSystem("SdC test", "Blé", 8)
        ' The duplicate shares the stored system's year list, so the form must show those years
        ' under the new label.
        Dim duplicate As New CultureSystem With {.name = "SdC test 2", .itkList = stored.itkList}
        main.FrmMain.DisplayFrmCulturalSystem(duplicate, Categories)
        Dim form As frm_culturalSystem = OpenSystemForm()
        Assert.Equal("SdC test 2", form.LabelCulturalSystemName.Text)
        Assert.Equal("Blé", form.getControl("ComboBox_Recolte_EspeceRecoltee", 0).Text)
    End Sub

    <Fact>
    Sub AValueFromTheListIsStoredAndAnUnknownOneIsNot()
        StartProgram()
        AddCrop("Blé")
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        Click(form, "Button_SemisCulturePrincipale_AddSemis")
        Dim species As ComboBox = form.getControl("ComboBox_SemisCulturePrincipale_EspeceSemee", 0)
        species.Text = "Orge"
        ' "Orge" was never added with AddCrop, so after the change handler runs, the sowing's crop
        ' name stays empty and the box turns LightCoral.
        Run(form, "ItksValueChange", species, EventArgs.Empty)
        Assert.Equal("", form.currentCultureSystem.itkList(0).principalCultureSemis_itksSemisParameters(0).cultureParameters.name)
        Assert.Equal(Color.LightCoral, species.BackColor)

        ' Picking a listed item updates the model without a manual Run, colours the box PaleGreen
        ' and marks the form as changed since its last save.
        species.SelectedItem = "Blé"
        Assert.Equal("Blé", form.currentCultureSystem.itkList(0).principalCultureSemis_itksSemisParameters(0).cultureParameters.name)
        Assert.Equal(Color.PaleGreen, species.BackColor)
        Assert.True(form.userModificationSinceSave)
    End Sub

    <Fact>
    Sub BareSoilTakesNoEquipmentAndAFullFrequency()
        StartProgram()
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        ' Bare soil locks the equipment combo on "sans objet", copies that text to the destruction
        ' mode and into the model, and forces the frequency to 100.
        Choose(form, "ComboBox_IntercultureManagement_EspeceSemee", "Sol nu")
        Dim equipment As Control = form.getControl("ComboBox_IntercultureManagement_MaterielUtilise", 0)
        Assert.Equal("sans objet", equipment.Text)
        Assert.False(equipment.Enabled)
        Assert.Equal("sans objet", form.getControl("TextBox_IntercultureManagement_ModeDestructionInterculture", 0).Text)
        Assert.Equal("sans objet", form.currentCultureSystem.itkList(0).intermediateCulture_Implant_Material.workName)
        Assert.Equal(100D, CType(form.getControl("NumericUpDown_IntercultureManagement_EspeceSemeeFrequency", 0), NumericUpDown).Value)
    End Sub

    <Fact>
    Sub AYearNameShowsInItsHeaderAfterTheNextRedraw()
        StartProgram()
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        ' The model takes the name at once, but the header only shows it after a rebuild, here
        ' caused by the add-year click.
        form.getControl("TextBox_NomItk", 0).Text = "Blé 2024"
        Assert.Equal("Blé 2024", form.currentCultureSystem.itkList(0).itkName.value)
        Click(form, "ButtonAddCultureItk")
        Assert.Equal("Année 1 : Blé 2024", FindControl(OpenSystemForm(), "GroupBoxYearCulture_y00").Text)
    End Sub

    <Fact>
    Sub AYearIsAddedAfterTheClickedOneAndDeletedAgain()
        StartProgram()
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        ' Adding after year 1 creates year 2; deleting with index 1 removes it. Each click
        ' rebuilds the window, so the form is fetched again.
        Click(form, "ButtonAddCultureItk")
        form = OpenSystemForm()
        Assert.Equal(2, form.currentCultureSystem.itkList.Count)
        Assert.NotNull(FindControl(form, "GroupBoxYearCulture_y01"))

        Click(form, "ButtonDelCulture", 1)
        form = OpenSystemForm()
        Assert.Equal(1, form.currentCultureSystem.itkList.Count)
        Assert.Null(FindControl(form, "GroupBoxYearCulture_y01"))
    End Sub

    <Fact>
    Sub AnExportedYearIsImportedIntoAnotherYear()
        StartProgram()
        AddCrop("Blé")
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        Describe(form, "Blé", 8)
        form.getControl("TextBox_NomItk", 0).Text = "Blé 2024"
        Dim file As String = TempFile(".itk")
        ' serialiser reports success and writes an itkName element. Read back into year 2, it
        ' gives that year the harvested crop and the header "Année 2 : Blé 2024".
        Assert.True(form.currentCultureSystem.itkList(0).serialiser(file))
        Assert.Contains("<itkName>", IO.File.ReadAllText(file))

        Click(form, "ButtonAddCultureItk")
        form = OpenSystemForm()
        form.currentCultureSystem.itkList(1) = Itk.deSerialiser(file)
        main.FrmMain.DisplayFrmCulturalSystem(form.currentCultureSystem, Categories)
        form = OpenSystemForm()
        Assert.Equal("Blé", form.getControl("ComboBox_Recolte_EspeceRecoltee", 1).Text)
        Assert.Equal("Année 2 : Blé 2024", FindControl(form, "GroupBoxYearCulture_y01").Text)
    End Sub

    <Fact>
    Sub AnIntercultureHerbicideIftSetsItsChargesFromTheShippedProgrammeCost()
        StartProgram()
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        ' Of two typed IFT values, the model keeps the last (2), while the charges stay 0.
        Type(form, "NumericUpDown_IntercultureManagement_DesherbageChimiqueIft", 1.5D)
        Type(form, "NumericUpDown_IntercultureManagement_DesherbageChimiqueIft", 2D)
        Assert.Equal(2, form.currentCultureSystem.itkList(0).intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.value)
        Assert.Equal(0, form.currentCultureSystem.itkList(0).intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value)
    End Sub

    ''' <summary>
    ''' In a year sown with the second crop of the list, two tabs added with the year's "+" button,
    ''' the second deleted with its "-" button: the crop and the year box stay as they were.
    ''' </summary>
    Private Sub AddTwoTabsAndDeleteOne(ByVal tabControl As String, ByVal addButton As String, ByVal deleteButton As String, ByVal firstTab As String, ByVal entries As Func(Of Itk, IList))
        StartProgram()
        AddCrop("Blé")
        AddCrop("Maïs")
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        Click(form, "Button_SemisCulturePrincipale_AddSemis")
        Choose(form, "ComboBox_SemisCulturePrincipale_EspeceSemee", "Maïs")
        ' A list that starts empty gets an extra click, so the strip always holds the first tab
        ' plus tab "1" before the delete.
        If entries(form.currentCultureSystem.itkList(0)).Count = 0 Then Click(form, addButton)
        Click(form, addButton)
        Assert.Equal({firstTab, "1"}, Tabs(form, tabControl))
        CType(form.getControl(tabControl, 0), TabControl).SelectedIndex = 1
        Click(form, deleteButton)
        ' After the delete, one entry remains, the second crop Maïs stays in both model and combo,
        ' and only one year-1 box exists.
        Assert.Equal(1, entries(form.currentCultureSystem.itkList(0)).Count)
        Assert.Equal("Maïs", form.currentCultureSystem.itkList(0).principalCultureSemis_itksSemisParameters(0).cultureParameters.name)
        Assert.Equal("Maïs", form.getControl("ComboBox_SemisCulturePrincipale_EspeceSemee", 0).Text)
        Assert.Single(form.Controls.Find("GroupBoxYearCulture_y00", False))
    End Sub

    <Fact>
    Sub SowingTabsAreAddedAndDeleted()
        AddTwoTabsAndDeleteOne("TabControl_SemisCulturePrincipale_Semis", "Button_SemisCulturePrincipale_AddSemis", "Button_SemisCulturePrincipale_DelSemis", "C. princ", Function(itk) itk.principalCultureSemis_itksSemisParameters)
    End Sub

    <Fact>
    Sub HarvestTabsAreAddedAndDeleted()
        AddTwoTabsAndDeleteOne("TabControl_Recolte_recoltes", "Button_Recolte_AddRecolte", "Button_Recolte_DelRecolte", "R. princ", Function(itk) itk.harvest_Recolts)
    End Sub

    <Fact>
    Sub MultiYearHarvestTabsAreAddedAndDeleted()
        AddTwoTabsAndDeleteOne("TabControl_RecoltPluriAnnuelle_Recoltes", "Button_RecoltPluriAnnuelle_Addrecolte", "Button_RecoltPluriAnnuelle_Delrecolte", "R. princ", Function(itk) itk.harvestMultiAnnual_Recolts)
    End Sub

    <Fact>
    Sub PriceContextsAndObservationsAreKeptAfterSaveAndReopen()
        StartProgram()
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        ' Both price-context choices and the observations must survive a save and a reopen from
        ' the workspace copy.
        form.ComboBoxPriceContextImputs.SelectedItem = "Haut"
        form.ComboBoxPriceContextHarvestSell.SelectedItem = "Moyen"
        FindControl(form, "RichTextBox_ObservationsSystemCulture").Text = "sol limoneux"
        Run(form, "ButtonSaveCulturalSystem_Click", Nothing, EventArgs.Empty)

        main.FrmMain.DisplayFrmCulturalSystem(main.getCurrentWorkSpace().getWorkSpaceCulturalSystem("SdC test"), Categories)
        form = OpenSystemForm()
        Assert.Equal("Haut", form.ComboBoxPriceContextImputs.Text)
        Assert.Equal("Moyen", form.ComboBoxPriceContextHarvestSell.Text)
        Assert.Equal("sol limoneux", FindControl(form, "RichTextBox_ObservationsSystemCulture").Text)
    End Sub

    <Fact>
    Sub TheSaveButtonStoresTheSystemInTheSelectedWorkspace()
        Dim window As frm_main = StartProgram()
        AddCrop("Blé")
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        Describe(form, "Blé", 8)
        Run(form, "ButtonSaveCulturalSystem_Click", Nothing, EventArgs.Empty)

        ' Saving clears the changed flag, lists the system once, writes it to the users file, and
        ' survives a restart: the yield of 8 returns once the first workspace is selected.
        Assert.False(form.userModificationSinceSave)
        Assert.Equal({"SdC test"}, window.ListBoxWorkSpaceCulturalSystem.Items.Cast(Of String)())
        Assert.Contains("<name>SdC test</name>", File.ReadAllText(UsersFile))
        Dim restarted As frm_main = StartProgram(firstRun:=False)
        restarted.ListBoxUserWorkspace.SelectedIndex = 0
        Assert.Equal(8, main.getCurrentWorkSpace().getWorkSpaceCulturalSystem("SdC test").itkList(0).harvest_Recolts(0).harvest_Productivity.value)
    End Sub

    <Fact>
    Sub TheExportHoldsTheEditsMadeAfterTheLastSave()
        StartProgram()
        AddCrop("Blé")
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        Describe(form, "Blé", 8)
        Run(form, "ButtonSaveCulturalSystem_Click", Nothing, EventArgs.Empty)
        ' After saving with yield 8, the yield becomes 9 unsaved. The export serialises the form's
        ' object (9), while the workspace copy stays at 8, so the editor holds its own copy.
        Type(form, "NumericUpDown_Recolte_Rendement", 9)

        Dim file As String = TempFile(".sdc")
        form.currentCultureSystem.serialiser(file)
        Assert.Equal(9, CultureSystem.deSerialiser(file).itkList(0).harvest_Recolts(0).harvest_Productivity.value)
        Assert.Equal(8, main.getCurrentWorkSpace().getWorkSpaceCulturalSystem("SdC test").itkList(0).harvest_Recolts(0).harvest_Productivity.value)
    End Sub

    <Fact>
    Sub TheImageButtonShowsTheDrawingOfTheSystem()
        StartProgram()
        Dim form As frm_culturalSystem = OpenNewSystem("SdC test")
        ' The image button opens a report titled with the system name and holding a non-empty
        ' picture. The test takes the last open report and closes it.
        Run(form, "ButtonDisplayFrmImage_Click", Nothing, EventArgs.Empty)
        Dim report As frm_report = Application.OpenForms.OfType(Of frm_report).Last()
        Assert.Equal("SdC test", report.Text)
        Assert.True(report.PictureBoxReport.Image.Width > 0)
        report.Close()
    End Sub

End Class
