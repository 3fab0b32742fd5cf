Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' Tests the parameters window and the global Parameters object it edits. Grid edits reach the
''' model only through CreateCurrentAlsarenCultureParameters, and reach disk only when main.users is
''' serialised.
''' </summary>
Public Class ParametersTests

    ''' <summary>
    ''' The tab is chosen by its page name. Single expects one parameters window among the main
    ''' window's children.
    ''' </summary>
    Private Function OpenParameters(Optional ByVal tab As String = "TabPageCulturesParameters") As frm_ParametersManagement
        main.FrmMain.DisplayFrmParameters()
        Dim form As frm_ParametersManagement = main.FrmMain.MdiChildren.OfType(Of frm_ParametersManagement).Single()
        form.TabControlParameters.SelectedTab = form.TabControlParameters.TabPages(tab)
        Return form
    End Function

    Private Function Rows(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Private Function CropRow(ByVal form As frm_ParametersManagement, ByVal name As String) As DataGridViewRow
        ' Column 1 holds the crop name. Column 0 is the tick column that the delete test clicks.
        Return form.DataGridViewCulturesParameters.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = name)
    End Function

    Private Function Column(ByVal form As frm_ParametersManagement, ByVal header As String) As Integer
        ' Headers are matched by prefix, so a prefix must fit exactly one column or Single throws.
        ' "Prix de vente : contexte prix moyen" and "… prix bas" differ only after the shared
        ' words.
        Return form.DataGridViewCulturesParameters.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText.StartsWith(header)).Index
    End Function

    ''' <summary>
    ''' What the save button does once the user confirms.
    ''' </summary>
    Private Sub Save(ByVal form As frm_ParametersManagement)
        ' The grid is read into currentAlsarenParameters before that object is given to the user.
        ' Without this step, edits made in the grid would be missing from the saved file.
        form.CreateCurrentAlsarenCultureParameters()
        main.users.getCurrentUser.alsarenParameters = form.currentAlsarenParameters
        main.users.serialiser()
    End Sub

    Private Sub BecomeAdministrator()
        ' With this flag set, entries the form creates are marked as not modified by the user,
        ' that is, certified.
        main.users.getCurrentUser.isAdministrateur = True
    End Sub

    <Fact>
    Sub AnAddedCropEditedInTheGridIsKeptAfterSaveAndRestart()
        StartProgram()
        Dim form As frm_ParametersManagement = OpenParameters()
        ' The add button creates a row named "new culture", and renaming it in cell 1 gives the
        ' crop its name.
        Run(form, "ButtonCultureParameterAdd_Click", Nothing, EventArgs.Empty)
        Dim row As DataGridViewRow = CropRow(form, "new culture")
        row.Cells(1).Value = "Blé"
        row.Cells(Column(form, "Prix de vente : contexte prix moyen")).Value = "185"
        Save(form)

        ' After the restart the grid and Parameters are rebuilt from the users file. The user's
        ' crop keeps its userModification mark, and the text "185" is stored as the number 185.
        StartProgram(firstRun:=False)
        form = OpenParameters()
        Assert.Equal("185", CStr(CropRow(form, "Blé").Cells(Column(form, "Prix de vente : contexte prix moyen")).Value))
        Assert.True(Parameters.getCultureParameters("Blé").userModification)
        Assert.Equal(185, Parameters.getCultureParameters("Blé").sellMiddlePriceContext.value)
    End Sub

    <Fact>
    Sub AnAdministratorsCropIsCertifiedAndReadOnlyForAUser()
        StartProgram()
        BecomeAdministrator()
        Dim form As frm_ParametersManagement = OpenParameters()
        Run(form, "ButtonCultureParameterAdd_Click", Nothing, EventArgs.Empty)
        ' A crop added by an administrator is not marked as a user change. The form is reopened
        ' after the role changes, so the grid is rebuilt for a normal user, who sees the name cell
        ' read-only.
        Assert.False(Parameters.getCultureParameters("new culture").userModification)
        main.users.getCurrentUser.isAdministrateur = False
        form = OpenParameters()
        Assert.True(CropRow(form, "new culture").Cells(1).ReadOnly)
    End Sub

    <Fact>
    Sub ADuplicatedCropKeepsTheValuesAndLeavesItsSourceAlone()
        StartProgram()
        AddCrop("Blé")
        Dim form As frm_ParametersManagement = OpenParameters()
        ' The duplicate is a clone under a new name. Its middle price is changed to 1 only after
        ' the grid was refreshed, yet Blé keeps the 180 it has from AddCrop.
        Dim duplicate As CultureParameters = Utilities.CloneObject.clone(form.currentAlsarenParameters.getCultureParameters("Blé"))
        duplicate.name = "new Blé"
        form.currentAlsarenParameters.culturesParameters.Add(duplicate)
        Run(form, "RefreshCulturesParameters")
        duplicate.sellMiddlePriceContext.value = 1
        Assert.Equal(CStr(CropRow(form, "Blé").Cells(Column(form, "Prix de vente : contexte prix bas")).Value), CStr(CropRow(form, "new Blé").Cells(Column(form, "Prix de vente : contexte prix bas")).Value))
        Assert.Equal(180, Parameters.getCultureParameters("Blé").sellMiddlePriceContext.value)
    End Sub

    <Fact>
    Sub TickedCropsEnableDeleteAndLeaveTheGridWhenRemoved()
        StartProgram()
        AddCrop("Blé")
        AddCrop("Orge")
        Dim form As frm_ParametersManagement = OpenParameters()
        Dim rowIndex As Integer = CropRow(form, "Orge").Index
        ' A left click on column 0 of the Orge row ticks it. Only a ticked crop enables delete and
        ' duplicate, and getCulturesNameChecked returns the ticked names.
        Run(form, "DataGridViewCulturesParameters_CellMouseClick", Nothing, New DataGridViewCellMouseEventArgs(0, rowIndex, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal({"Orge"}, form.getCulturesNameChecked())
        Assert.True(form.ButtonCultureParameterDelete.Enabled)
        Assert.True(form.ButtonCultureParameterDuplicate.Enabled)

        ' Removing from the model does not touch the grid, so RefreshCulturesParameters must run
        ' before the row disappears.
        form.currentAlsarenParameters.culturesParameters.Remove(form.currentAlsarenParameters.getCultureParameters("Orge"))
        Run(form, "RefreshCulturesParameters")
        Assert.Empty(form.DataGridViewCulturesParameters.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells(1).Value) = "Orge"))
    End Sub

    <Fact>
    Sub TheCoefficientKExplanationListsItsRules()
        StartProgram()
        Run(OpenParameters(), "ButtonExplanationCalculCoeffK_Click", Nothing, EventArgs.Empty)
        Dim explanation As frm_coeffK = Application.OpenForms.OfType(Of frm_coeffK).Last()
        ' The explanation must state each rule for K, including the 1 / 50000 rule that the last
        ' test computes.
        For Each rule As String In {"K = 1", "PMG (en g) /100", "K = 0.01", "K = 1 / 50000"}
            Assert.Contains(rule, explanation.RichTextBoxExplanationCalculCoeffK.Text)
        Next
        explanation.Close()
    End Sub

    <Fact>
    Sub IntermediateCropsAreAddedChangedMovedAndDeleted()
        StartProgram()
        Dim form As frm_ParametersManagement = OpenParameters("TabPageIntermediateCulturesParameters")
        ' Add opens the entry fields and validate commits them. "Sol nu" is already the first
        ' entry, so the new crop lands second.
        Run(form, "ButtonAddIntermediateCulture_Click", Nothing, EventArgs.Empty)
        form.TextBoxIntermediateCUltureName.Text = "Moutarde"
        form.NumericUpDownIntermediateCultureCost.Value = 35
        Run(form, "ButtonValidateAddIntermediateCUlture_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"Sol nu", "Moutarde"}, Rows(form.ListViewIntermediateCulturesParameters))
        Assert.True(Parameters.getIntermediateCultureParameters("Moutarde").userModification)

        form.ListViewIntermediateCulturesParameters.Items(1).Selected = True
        ' Modify reuses the same validate button, so it works on the selected row (index 1,
        ' Moutarde) and replaces its cost of 35 with 40.
        Run(form, "ButtonModifyIntermediateCulture_Click", Nothing, EventArgs.Empty)
        form.NumericUpDownIntermediateCultureCost.Value = 40
        Run(form, "ButtonValidateAddIntermediateCUlture_Click", Nothing, EventArgs.Empty)
        Assert.Equal(40, Parameters.getIntermediateCultureParameters("Moutarde").cost.value)

        form.ListViewIntermediateCulturesParameters.Items(1).Selected = True
        ' Moving Moutarde up reorders both the list view and Parameters' name table. Moving down
        ' with the same row still selected restores the first order.
        Run(form, "ButtonOrganizeNameUp_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"Moutarde", "Sol nu"}, Rows(form.ListViewIntermediateCulturesParameters))
        Assert.Equal({"Moutarde", "Sol nu"}, Parameters.getIntermediateCultureNameTable())
        Run(form, "ButtonOrganizeNameDown_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"Sol nu", "Moutarde"}, Parameters.getIntermediateCultureNameTable())

        form.ListViewIntermediateCulturesParameters.Items(1).Selected = True
        Run(form, "ButtonDelIntermediateCulture_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"Sol nu"}, Rows(form.ListViewIntermediateCulturesParameters))
    End Sub

    <Fact>
    Sub AnAdministratorAddsAnIntercropHerbicideProgramme()
        StartProgram()
        BecomeAdministrator()
        Dim form As frm_ParametersManagement = OpenParameters("TabPageIntermediateCulturesParameters")
        form.TextBoxIntermediateCultureProgramTypeName.Text = "Programme 2"
        form.NumericUpDownIntermediateCultureIftCost.Value = 40
        Run(form, "ButtonAddHerbicides_Click", Nothing, EventArgs.Empty)
        ' The administrator's programme is listed after the default "IFT herbicide", with its cost
        ' stored under its name.
        Assert.Equal({"IFT herbicide", "Programme 2"}, Rows(form.ListViewIntermediateCultureWeeding))
        Assert.Equal(40, Parameters.getIntermediateCultureIftCost("Programme 2").cost.value)
    End Sub

    <Fact>
    Sub AWorkIsAddedModifiedAndDeleted()
        StartProgram()
        Dim form As frm_ParametersManagement = OpenParameters("TabPageWorkParameters")
        Dim work As New WorkMaterialParameters
        ' The dialog fills the WorkMaterialParameters passed to it. The test itself then puts the
        ' object into the seedling list and refreshes the view.
        Dim dialog As New frm_workParameters(work, form.currentAlsarenParameters.worksMaterialsParameters_seedling, True)
        dialog.Show()
        dialog.TextBoxWorkName.Text = "Semoir test"
        dialog.TextBoxMaterialName.Text = "Semoir"
        dialog.NumericUpDownCMMO.Value = 20
        Run(dialog, "ButtonValidate_Click", Nothing, EventArgs.Empty)
        Assert.Equal(DialogResult.OK, dialog.DialogResult)
        form.currentAlsarenParameters.worksMaterialsParameters_seedling.Add(work)
        Run(form, "RefreshSemisWorkParameters")
        Assert.Contains("Semoir test", Rows(form.ListViewSemisParameters))
        Assert.Contains("Semoir test", Parameters.getWorkMaterialSemisTable())

        ' To edit an entry, the dialog receives the object found by name. The CMMO written back
        ' changes that object, so the change shows when it is looked up again.
        dialog = New frm_workParameters(Parameters.getSemisParameters("Semoir test"), New List(Of WorkMaterialParameters), True)
        dialog.Show()
        dialog.NumericUpDownCMMO.Value = 25
        Run(dialog, "ButtonValidate_Click", Nothing, EventArgs.Empty)
        Assert.Equal(25, Parameters.getMaterialWorkParameters("Semoir test").CMMO.value)

        ' Deleting removes the entry from the list and from Parameters, where the lookup then
        ' returns Nothing.
        form.ListViewSemisParameters.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Semoir test").Selected = True
        Run(form, "ButtonSemisDelWork_Click", Nothing, EventArgs.Empty)
        Assert.DoesNotContain("Semoir test", Rows(form.ListViewSemisParameters))
        Assert.Null(Parameters.getSemisParameters("Semoir test"))
    End Sub

    <Fact>
    Sub IrrigationAndFertilizerCostsAreChangedInPlace()
        StartProgram()
        Dim form As frm_ParametersManagement = OpenParameters("TabPageWorkParameters")
        ' Both dialogs edit the objects they receive, so after validation only
        ' RefreshAllParameters is needed to redraw the lists.
        Dim irrigation As New frm_irrigationParameters(form.currentAlsarenParameters.getIrrigation)
        irrigation.Show()
        irrigation.NumericUpDownCMMO.Value = 12
        Run(irrigation, "ButtonValidate_Click", Nothing, EventArgs.Empty)
        Dim fertilizerName As String = "engrais N – référence ammonitrate"
        Dim fertilizer As New frm_FertilizerParameters(form.currentAlsarenParameters.getFertilizerParameters(fertilizerName), form.currentAlsarenParameters.fertilizerParameters)
        fertilizer.Show()
        fertilizer.NumericUpDownMiddlePriceContext.Value = 1.1D
        Run(fertilizer, "ButtonValidate_Click", Nothing, EventArgs.Empty)
        Run(form, "RefreshAllParameters")

        ' Subitem 1 of the irrigation row shows its CMMO, and subitem 3 of a fertilizer row shows
        ' its middle price.
        Assert.Equal("12", form.ListViewIrrigation.Items(0).SubItems(1).Text)
        Assert.Equal(12, Parameters.getMaterialWorkParameters("Irrigation").CMMO.value)
        Dim row As ListViewItem = form.ListViewFerlizerParameters.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = fertilizerName)
        Assert.Equal(1.1, Double.Parse(row.SubItems(3).Text))
    End Sub

    <Fact>
    Sub TheSourcesOpenInTheirReportWindow()
        StartProgram()
        Run(OpenParameters(), "ButtonParametersSourcesVisualisation_Click", Nothing, EventArgs.Empty)
        Dim report As frm_report = Application.OpenForms.OfType(Of frm_report).Last()
        Assert.Equal("Sources bibliographiques utilisées :", report.Text)
        Assert.True(report.RichTextBoxReport.Visible)
        report.Close()
    End Sub

    <Fact>
    Sub ACertifiedVersionIsPublishedAndShownAtOnceInTheMainWindow()
        Dim window As frm_main = StartProgram()
        BecomeAdministrator()
        AddCrop("Blé")
        Dim form As frm_ParametersManagement = OpenParameters()
        ' The grid is read into the model and user marks are reset so every entry becomes
        ' certified. The result is marked as not a user export, versioned, written to a file and
        ' stored for the user. The main window label changes only after
        ' ActualizeParametersVersion.
        form.CreateCurrentAlsarenCultureParameters()
        form.currentAlsarenParameters.SetParametersUserModificationToNormal()
        form.currentAlsarenParameters.isUserExportParameters = False
        form.currentAlsarenParameters.version = "3.1"
        Dim file As String = TempFile(".sp")
        form.currentAlsarenParameters.serialiserFromPath(file)
        main.users.getCurrentUser.alsarenParameters = form.currentAlsarenParameters
        main.users.serialiser()
        window.DisplayFrmParameters()
        window.ActualizeParametersVersion()

        Assert.Equal("Paramètres : 3.1", window.LinkLabelSofwareParametersVersion.Text)
        Dim published As AlsarenParameters = AlsarenParameters.deSerialiser(file)
        Assert.False(published.getCultureParameters("Blé").userModification)
        ' The published file carries today's date as lastVersionDate, and its crop is no longer
        ' marked as a user change.
        Assert.Equal(Date.Today, published.lastVersionDate.Date)
    End Sub

    <Fact>
    Sub AnImportedAdministratorFileBringsItsCertifiedEntries()
        StartProgram()
        ' The imported file holds one crop and a version. After the merge the crop shows as
        ' certified: read-only with a PaleGreen name cell. The version label follows, and the
        ' users file keeps the crop.
        Dim published As New AlsarenParameters With {.version = "3.1"}
        published.culturesParameters.Add(New CultureParameters With {.name = "Blé"})
        Dim file As String = TempFile(".sp")
        published.serialiserFromPath(file)

        Dim form As frm_ParametersManagement = OpenParameters()
        form.currentAlsarenParameters.AddNewAlsarenParameters(AlsarenParameters.deSerialiser(file))
        main.users.serialiser()
        main.FrmMain.DisplayFrmParameters()
        main.FrmMain.ActualizeParametersVersion()

        form = OpenParameters()
        Assert.True(CropRow(form, "Blé").Cells(1).ReadOnly)
        Assert.Equal(Color.PaleGreen, CropRow(form, "Blé").Cells(1).Style.BackColor)
        Assert.Equal("Paramètres : 3.1", main.FrmMain.LinkLabelSofwareParametersVersion.Text)
        Assert.Contains("<name>Blé</name>", IO.File.ReadAllText(UsersFile))
    End Sub

    <Fact>
    Sub AUsersExportHoldsOnlyTheUsersOwnEntries()
        StartProgram()
        AddCrop("Blé")
        Dim form As frm_ParametersManagement = OpenParameters()
        form.CreateCurrentAlsarenCultureParameters()
        ' The export is a clone, so deleting administrator entries from it leaves the fertilizer
        ' lookup in Parameters working, as the last assertion checks.
        Dim export As AlsarenParameters = Utilities.CloneObject.clone(form.currentAlsarenParameters)
        export.DeleteAdminAlsarenParameters()
        export.isUserExportParameters = True
        Dim file As String = TempFile(".sp")
        export.serialiserFromPath(file)

        Dim exported As AlsarenParameters = AlsarenParameters.deSerialiser(file)
        Assert.Equal({"Blé"}, exported.getCultureNameTable())
        ' With the administrator entries removed, the export keeps only the user's crop: no
        ' fertilizers, no soil works and no irrigation element.
        Assert.Empty(exported.fertilizerParameters)
        Assert.Empty(exported.worksMaterialsParameters_SoilWork)
        Assert.DoesNotContain("<irrigation>", IO.File.ReadAllText(file))
        Assert.NotNull(Parameters.getFertilizerParameters("engrais N – référence ammonitrate"))

        ' The export carries no irrigation, so merging it leaves the CMMO of 12 set just before.
        Parameters.irrigation.CMMO.value = 12
        Parameters.AddNewAlsarenParameters(exported)
        Assert.Equal(12, Parameters.irrigation.CMMO.value)
    End Sub

    <Fact>
    Sub TheExcelExportReadsBackIntoEqualParameters()
        StartProgram()
        AddCrop("Blé").seedCostUnit.unit = "€/50 000 gr"
        ' Two values are changed from their defaults, a seed cost unit and a labour CMMO of 42, so
        ' the round trip must carry edits and not only defaults.
        Parameters.getSoilWorkParameters("Labour").CMMO.value = 42
        Dim file As String = TempFile(".xls")
        Parameters.ExportExcel(file)

        Dim sheets = New Excel.Application().Workbooks.Open(file).Worksheets.Cast(Of Excel.Worksheet).ToDictionary(Function(s) s.Name)
        ' Each sheet has a header row, so the first entry sits in row 2.
        Assert.Equal("Blé", sheets("Cultures").Range("A2").Value)
        Assert.Equal("Labour", sheets("Travaux du sol").Range("A2").Value)

        Dim imported As New AlsarenParameters
        ' The import fills an object prepared with every parameter list and returns the result,
        ' which replaces it.
        imported.InitializeAllParameters()
        imported = DataImport.DataImportExcel.importAlsarenInitialParameters(file, imported)
        Dim expected As String = TempFile(".sp")
        Dim actual As String = TempFile(".sp")
        ' lastVersionDate is cleared on both objects before writing, so the comparison of the
        ' serialised text ignores when each was stamped.
        For Each parameter In {Parameters, imported}
            parameter.lastVersionDate = Nothing
        Next
        Parameters.serialiserFromPath(expected)
        imported.serialiserFromPath(actual)
        Assert.Equal(IO.File.ReadAllText(expected), IO.File.ReadAllText(actual))
    End Sub

    <Fact>
    Sub TheExcelImportRefusesAWorkbookThatHoldsNoParameters()
        StartProgram()
        Dim excel As New Excel.Application
        Dim book As Excel.Workbook = excel.Workbooks.Add()
        ' A workbook whose only content is "Rendement" in A1 holds none of the expected sheets,
        ' and the import throws FormatException.
        CType(book.ActiveSheet, Excel.Worksheet).Range("A1").Value = "Rendement"
        Dim file As String = TempFile(".xls")
        book.SaveAs(file)
        Assert.Throws(Of FormatException)(Function() DataImport.DataImportExcel.importAlsarenInitialParameters(file, New AlsarenParameters))
    End Sub

    <Fact>
    Sub APricePerGrainCountLeavesTheThousandGrainWeightOutOfK()
        StartProgram()
        Dim form As frm_ParametersManagement = OpenParameters()
        Run(form, "ButtonCultureParameterAdd_Click", Nothing, EventArgs.Empty)
        Dim row As DataGridViewRow = CropRow(form, "new culture")
        row.Cells(1).Value = "Maïs"
        ' With seeds counted in grains and priced in "€/50 000 gr", K is 1 / 50000, and the
        ' thousand-grain weight of 300 plays no part, as in the rule the explanation lists.
        row.Cells(Column(form, "Unité de densité de semis")).Value = "gr/ha"
        row.Cells(Column(form, "coût semence (unité)")).Value = "€/50 000 gr"
        row.Cells(Column(form, "Poids de Mille Grains")).Value = "300"
        form.CreateCurrentAlsarenCultureParameters()
        Assert.Equal(1 / 50000, form.currentAlsarenParameters.getCultureParameters("Maïs").coefficientSeedCostK.value)
    End Sub

End Class
