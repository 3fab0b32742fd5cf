Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' Each test drives the evaluation window through its own handlers, which Run calls by name. It
''' builds on one workspace holding two systems of the crop Blé, so expected figures follow from the
''' yields 8 and 10.
''' </summary>
Public Class EvaluationTests

    ''' <summary>
    ''' Two saved systems of the crop "Blé" (yields 8 and 10) in an open evaluation.
    ''' </summary>
    Private Function OpenEvaluation() As frm_calculate
        ' The program is started and Blé is added before the systems are saved, because each
        ' system harvests that crop.
        StartProgram()
        AddCrop("Blé")
        SaveNewSystem("SdC ref", "Blé", 8)
        SaveNewSystem("SdC alt", "Blé", 10)
        main.FrmMain.DisplayFrmCalculate()
        ' Single throws unless the display call left exactly one calculation window among the main
        ' window's children.
        Dim calculate As frm_calculate = main.FrmMain.MdiChildren.OfType(Of frm_calculate).Single()
        ' The add handler works on the workspace list's current selection, so each name is
        ' selected before its click. This loop also fixes the alternatives' order, which later
        ' tests assert as ref first and alt second.
        For Each name As String In {"SdC ref", "SdC alt"}
            main.FrmMain.ListBoxWorkSpaceCulturalSystem.SelectedItem = name
            Run(main.FrmMain, "ButtonCulturalSystemAddCalculate_Click", Nothing, EventArgs.Empty)
        Next
        Return calculate
    End Function

    Private Sub SetReference(ByVal calculate As frm_calculate, ByVal name As String)
        ' Single throws when the name is missing or duplicated. The selection is what the
        ' reference button moves across.
        calculate.ListViewCultureSystemsAlternative.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = name).Selected = True
        Run(calculate, "ButtonSetCultureSystemRef_Click", Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The reference is set before calculating, because the calculate button stays disabled while
    ''' no reference is set.
    ''' </summary>
    Private Function Evaluated() As frm_calculate
        Dim calculate As frm_calculate = OpenEvaluation()
        SetReference(calculate, "SdC ref")
        Run(calculate, "ButtonCalculate_Click", Nothing, EventArgs.Empty)
        Return calculate
    End Function

    Private Function Names(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Private Function Row(ByVal calculate As frm_calculate, ByVal indicator As String) As String()
        ' Labels are compared after Trim, so padded labels in the first column still match. Single
        ' also fails on a repeated indicator.
        Dim item As ListViewItem = calculate.ListViewIndicatorsResults.Items.Cast(Of ListViewItem).Single(Function(i) i.Text.Trim() = indicator)
        ' The first subitem is the row's own text, so a result reads label, unit, reference value,
        ' alternative value.
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
    End Function

    <Fact>
    Sub SystemsOfTheWorkspaceAreAddedAsAlternatives()
        Dim calculate As frm_calculate = OpenEvaluation()
        Assert.Equal({"SdC ref", "SdC alt"}, Names(calculate.ListViewCultureSystemsAlternative))
        ' "Non" in the second column marks a system that is not the reference.
        Assert.Equal("Non", calculate.ListViewCultureSystemsAlternative.Items(0).SubItems(1).Text)
        Assert.Empty(calculate.ListViewCulturalSystemReference.Items)
    End Sub

    <Fact>
    Sub ASystemFileIsAddedAsAnAlternative()
        Dim calculate As frm_calculate = OpenEvaluation()
        Dim file As String = TempFile(".sdc")
        ' The system goes through a file and back, so the list receives an object read from disk
        ' under a new name.
        Dim saved As CultureSystem = main.getCurrentWorkSpace().getWorkSpaceCulturalSystem("SdC alt")
        saved.name = "SdC fichier"
        Assert.True(saved.serialiser(file))
        Dim culturalSystem As CultureSystem = CultureSystem.deSerialiser(file)
        ' With the flag cleared, the refresh places the system among the alternatives rather than
        ' as the reference.
        culturalSystem.isCultureSystemRef = False
        calculate.currentAlsarenCalcul.culturesSystemsList.Add(culturalSystem)
        ' Adding to culturesSystemsList alone does not redraw the lists, so the refresh is needed
        ' before the assertion.
        calculate.RefreshCulturalSystems()
        Assert.Contains("SdC fichier", Names(calculate.ListViewCultureSystemsAlternative))
    End Sub

    <Fact>
    Sub TheReferenceIsSetUnsetAndSystemsAreRemoved()
        Dim calculate As frm_calculate = OpenEvaluation()
        SetReference(calculate, "SdC ref")
        Assert.Equal({"SdC ref"}, Names(calculate.ListViewCulturalSystemReference))
        Assert.Equal("Oui", calculate.ListViewCulturalSystemReference.Items(0).SubItems(1).Text)
        ' The timer handler is what recomputes the button states, so it is run directly instead of
        ' waiting for a tick.
        Run(calculate, "TimerRefreshButton_Tick", Nothing, EventArgs.Empty)
        Assert.True(calculate.ButtonCalculate.Enabled)

        calculate.ListViewCulturalSystemReference.Items(0).Selected = True
        Run(calculate, "ButtonSetNotCultureSystemRef_Click", Nothing, EventArgs.Empty)
        Assert.Empty(calculate.ListViewCulturalSystemReference.Items)
        Run(calculate, "TimerRefreshButton_Tick", Nothing, EventArgs.Empty)
        Assert.False(calculate.ButtonCalculate.Enabled)

        ' Unsetting the reference put "SdC ref" back among the alternatives. Index 1 is therefore
        ' "SdC alt", and deleting it leaves only the reference.
        calculate.ListViewCultureSystemsAlternative.Items(1).Selected = True
        Run(calculate, "ButtonDelCultureSystem_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"SdC ref"}, Names(calculate.ListViewCultureSystemsAlternative))
    End Sub

    <Fact>
    Sub TheEvaluationShowsTheReferenceInValuesAndTheAlternativeInPercent()
        Dim calculate As frm_calculate = Evaluated()
        ' The reference shows a plain value and the alternative its change. For example, (1800 −
        ' 1440) / 1440 = 0.25 gives "+ 25 %", matching the yield ratio 8 : 10.
        Assert.Equal({"Produit brut", "€/ha", "1440", "1800 (+ 25 %)"}, Row(calculate, "Produit brut"))
        ' For these indicators only the four-column shape is checked, not the figures.
        For Each indicator As String In {"Charges opérationnelles", "Marge brute", "Marge directe", "IFT total", "Coût énergétique", "Efficience énergétique", "Bilan Bascule", "CMMO (charges de mécanisation et de main d'œuvre)", "Nombre de passages", "Temps de passage"}
            Assert.Equal(4, Row(calculate, indicator).Length)
        Next
        Dim tabs = calculate.TabControlIndicatorsResults.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray()
        ' The first tab is skipped. Each following tab holds one system, in evaluation order, with
        ' the suffix "(Moyen/Moyen)".
        Assert.Equal({"SdC ref(Moyen/Moyen)", "SdC alt(Moyen/Moyen)"}, tabs.Skip(1))
        Assert.True(calculate.userModificationSinceSave)
    End Sub

    <Fact>
    Sub TheProblemsOfTheCalculationAreShownInTheirReport()
        Evaluated()
        ' Last takes the most recently opened report window, which is the one the calculation
        ' opened.
        Dim report As frm_visualiserHTML = Application.OpenForms.OfType(Of frm_visualiserHTML).Last()
        Assert.Equal("problèmes lors du calcul des indicateurs", report.Text)
        Dim reportFile As String = main.repertoireEXE & "/ressources/sortie/pbDetected.html"
        ' The window must show the report file's text exactly, and the next assertion keeps an
        ' empty report from passing.
        Assert.Equal(File.ReadAllText(reportFile), report.AxWebBrowserSummaryHtml.Text)
        Assert.NotEmpty(report.AxWebBrowserSummaryHtml.Text)
        report.Close()
    End Sub

    <Fact>
    Sub ASavedCalculationIsLoadedBackWithItsResults()
        Dim calculate As frm_calculate = Evaluated()
        Dim file As String = TempFile(".cs")
        calculate.currentAlsarenCalcul.serialiser(file)
        ' The saved calculation is XML whose root element is AlsarenCalcul.
        Assert.Contains("<AlsarenCalcul", IO.File.ReadAllText(file))

        main.FrmMain.DisplayFrmCalculate()
        Dim loaded As frm_calculate = main.FrmMain.MdiChildren.OfType(Of frm_calculate).Single()
        ' The loaded window receives its results from the file, without recalculating.
        ' DisplayIndicatorsResults must be run because replacing currentAlsarenCalcul and
        ' refreshing the lists does not redraw the indicator rows.
        loaded.currentAlsarenCalcul = AlsarenCalcul.deSerialiser(file)
        loaded.RefreshCulturalSystems()
        Run(loaded, "DisplayIndicatorsResults")
        Assert.Equal({"Produit brut", "€/ha", "1440", "1800 (+ 25 %)"}, Row(loaded, "Produit brut"))
        Assert.Equal({"SdC ref"}, Names(loaded.ListViewCulturalSystemReference))
    End Sub

    <Fact>
    Sub TheResultsExportFillsExcelWithTheDescriptionAndOneSheetPerSystem()
        Dim calculate As frm_calculate = Evaluated()
        Run(calculate, "ButtonDisplayExcelResults_Click", Nothing, EventArgs.Empty)
        Dim folder As String = main.repertoireEXE & "/Résultats indicateurs (excel)/"
        ' The export handler writes a bitmap and an HTML description into this folder, and the
        ' next step reads that HTML.
        Assert.True(File.Exists(folder & "Description des systèmes.bmp"))

        Dim excel As New Excel.Application
        excel.Workbooks.Open(folder & "Description des systèmes.html")
        ' ExportationExcel adds a comparison sheet and one sheet per system to the workbook
        ' collection that already holds the description.
        calculate.currentAlsarenCalcul.ExportationExcel(excel.Workbooks)
        Dim sheets = excel.Worksheets.Cast(Of Excel.Worksheet).ToDictionary(Function(s) s.Name)
        Assert.Equal({"Comparaison des SDCs", "SdC alt", "SdC ref", "Description des systèmes"}, sheets.Keys)
        ' The text of the description sheet's first cell begins with an apostrophe.
        Assert.StartsWith("'", sheets("Description des systèmes").Range("A1").Value)
        Assert.Equal("SdC ref", sheets("SdC ref").Range("B1").Value)
        Assert.Equal("Indicateurs", sheets("SdC ref").Range("A3").Value)
    End Sub

    <Fact>
    Sub TheFullReportIsAnXlsWithOneSheetPerSystem()
        Dim calculate As frm_calculate = Evaluated()
        Dim excel As New Excel.Application
        Dim book As Excel.Workbook = excel.Workbooks.Add()
        ' The method returns True when it has filled the workbook.
        Assert.True(calculate.currentAlsarenCalcul.ExportationExcelIndicatorsCalculation(book))
        Dim file As String = TempFile(".xls")
        book.SaveAs(file)

        ' A second Excel instance opens the saved file, so the checks read what was written to
        ' disk rather than the in-memory book.
        Dim sheets = New Excel.Application().Workbooks.Open(file).Worksheets.Cast(Of Excel.Worksheet).ToDictionary(Function(s) s.Name)
        Assert.Contains("SdC ref", sheets.Keys)
        Assert.Contains("SdC alt", sheets.Keys)
        Dim sheet As Excel.Worksheet = sheets("SdC ref")
        Assert.Equal({"Indicateur", "Déclinaison", "Formule", "Unité"}, {sheet.Range("B1").Value, sheet.Range("C1").Value, sheet.Range("D1").Value, sheet.Range("E1").Value})
        ' Rows 2 to 61 are scanned, because the test does not fix which row holds "Produit brut".
        Assert.Contains("Produit brut", Enumerable.Range(2, 60).Select(Function(r) CStr(sheet.Range("B" & r).Value)))
    End Sub

    <Fact>
    Sub ACalculationOnTheUsersOwnCropNamesItInTheWarning()
        Dim calculate As frm_calculate = Evaluated()
        Run(calculate, "TimerRefreshButton_Tick", Nothing, EventArgs.Empty)
        ' Blé was added by the user, so after the refresh the button for consulting user changes
        ' is shown, and the warning sentence names the crop.
        Assert.True(calculate.ButtonConsultUserModifications.Visible)
        Assert.Contains("Blé", calculate.currentAlsarenCalcul.getTalbezoValidationSentence())
    End Sub

    <Fact>
    Sub TheMeanOfASystemTakesEveryChargeOfEveryYear()
        Dim system As New CultureSystem
        ' Two years carry charges 10 and 30 in both fields. The mean (10 + 30) / 2 = 20 shows that
        ' each year and each charge enter the average.
        For Each charge As Double In {10, 30}
            Dim year As New Itk()
            year.itkResults.chargePhytoOthers.setResultValue(charge)
            year.itkResults.chargeBiologique.setResultValue(charge)
            system.itkList.Add(year)
        Next
        Dim mean As IndicatorsResult = system.CalculAverageIndicatorResults()
        Assert.Equal(20, mean.chargePhytoOthers.getResultValue())
        Assert.Equal(20, mean.chargeBiologique.getResultValue())
    End Sub

End Class
