' Lets the user assemble culture systems into one reference system and alternatives, check them
' against the current user's parameters, compute their indicators, and browse or export the
' results. All handlers read and change the shared currentAlsarenCalcul object. Any handler that
' changes its system list then calls RefreshCulturalSystems to rebuild the two selection lists. A
' successful calculation, or an import, calls DisplayIndicatorsResults, which fills the comparison
' list view and adds one tab per system whose list view comes from
' GetCultureSystemListViewIndicators. A timer polls the selections to enable buttons, so the
' calculation button only works while exactly one reference system is listed.
Imports System.Windows.Forms.ListViewItem

Public Class frm_calculate

    ''' <summary>
    ''' Holds the system list, the user parameters and the results for the whole form. It is created
    ''' when the form is built and replaced when a saved calculation is imported.
    ''' </summary>
    Public currentAlsarenCalcul As New Data.AlsarenCalcul
    ''' <summary>
    ''' Set to True after each completed calculation and reset to False when the form closes; no
    ''' handler shown here reads it.
    ''' </summary>
    Public userModificationSinceSave As Boolean = False

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    ''' <summary>
    ''' Me.New() runs InitializeComponent first, so the designer controls exist before the list is
    ''' attached.
    ''' </summary>
    Public Sub New(ByVal culturalSystems As List(Of CalculateurAlsaren.Data.CultureSystem))

        ' Cet appel est requis par le concepteur.
        Me.New()
        ' The form works on the caller's list object itself, so adding or removing systems here
        ' also changes the list the caller holds.
        currentAlsarenCalcul.culturesSystemsList = culturalSystems
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

    'Rafraichis l'arbre de visualisation des systèmes de cultures dans le formulaire
    Public Sub RefreshCulturalSystems()
        Dim listViewItemCultureSystem As System.Windows.Forms.ListViewItem

        ' Columns are cleared as well as items, so repeated refreshes rebuild the same three
        ' columns instead of adding more each time.
        ListViewCulturalSystemReference.Items.Clear()
        ListViewCulturalSystemReference.Columns.Clear()
        ListViewCulturalSystemReference.View = View.Details
        With ListViewCulturalSystemReference
            .Columns.Add("Nom", 200, HorizontalAlignment.Center)
            .Columns.Add("Référence", 70, HorizontalAlignment.Center)
            .Columns.Add("Cultures", 300, HorizontalAlignment.Center)
        End With

        ' Only systems flagged as reference go into the upper list, so the "Référence" column
        ' there always reads "Oui".
        For Each culturalSystem In currentAlsarenCalcul.culturesSystemsList
            If culturalSystem.isCultureSystemRef = True Then
                listViewItemCultureSystem = ListViewCulturalSystemReference.Items.Add(culturalSystem.getName)
                If culturalSystem.isCultureSystemRef = True Then
                    listViewItemCultureSystem.SubItems.Add("Oui")
                Else
                    listViewItemCultureSystem.SubItems.Add("Non")
                End If
                listViewItemCultureSystem.SubItems.Add(culturalSystem.getCultureNameList)
            End If
        Next

        ' Fills the second list with every non-reference system, in the same column layout; its
        ' "Référence" column therefore always reads "Non".
        ListViewCultureSystemsAlternative.Items.Clear()
        ListViewCultureSystemsAlternative.Columns.Clear()
        ListViewCultureSystemsAlternative.View = View.Details

        With ListViewCultureSystemsAlternative
            .Columns.Add("Nom", 200, HorizontalAlignment.Center)
            .Columns.Add("Référence", 70, HorizontalAlignment.Center)
            .Columns.Add("Cultures", 300, HorizontalAlignment.Center)
        End With
        For Each culturalSystem In currentAlsarenCalcul.culturesSystemsList
            If culturalSystem.isCultureSystemRef = False Then
                listViewItemCultureSystem = ListViewCultureSystemsAlternative.Items.Add(culturalSystem.getName)
                If culturalSystem.isCultureSystemRef = True Then
                    listViewItemCultureSystem.SubItems.Add("Oui")
                Else
                    listViewItemCultureSystem.SubItems.Add("Non")
                End If
                listViewItemCultureSystem.SubItems.Add(culturalSystem.getCultureNameList)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the whole evaluation: it checks each system against the user's parameters, lets the
    ''' user decide how to proceed on mismatch, computes indicators per system, reports problems,
    ''' and then redraws the results.
    ''' </summary>
    Private Sub ButtonCalculate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCalculate.Click
        Dim sentenceIndicatorsErrors As String
        Dim IndicatorsResultsWithError As Boolean

        'on ressort les paramètres sous format Alsaren non traduit
        currentAlsarenCalcul.name = ""
        ' Takes the parameters of the user currently selected in the main form; every system is
        ' compared against these.
        currentAlsarenCalcul.alsarenParameters = main.users.getCurrentUser.alsarenParameters

        'détection d'erreur paramètres alsaren
        Dim sentenceErrors As String = "Le paramétrage des systèmes de cultures diffère de celui de l'utilisateur." & Chr(13) & Chr(10) & "Description des erreurs : " & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        Dim errorDescription As String
        Dim culturalSystemWithoutError As Boolean = True
        For Each cultureSystem In currentAlsarenCalcul.culturesSystemsList
            ' The False argument makes this a check pass whose returned text describes mismatches;
            ' the pass with True runs only when every system comes back without errors.
            errorDescription = cultureSystem.ActualizeItksWithUserparameters(currentAlsarenCalcul.alsarenParameters, False)
            ' Descriptions of five characters or fewer are treated as "no problem", so short or
            ' empty strings do not flag the system.
            If errorDescription.Length > 5 Then
                sentenceErrors = sentenceErrors & "Le paramétrage du système de culture : " & cultureSystem.name & " va entrainer une estimation biaisée, voici la liste des problèmes détectés." & Chr(13) & Chr(10)
                sentenceErrors = sentenceErrors & Chr(13) & Chr(10) & errorDescription
                culturalSystemWithoutError = False
            End If
        Next
        ' Decides whether calculation proceeds; it stays False only when mismatches exist and the
        ' user answers No.
        Dim LoadUserStephyparameters As Boolean = False

        If Not culturalSystemWithoutError Then
            'proposition d'utilisation des dernieres données rentrées par l'utilisateur pour l'estimation
            MsgBox(sentenceErrors)
            ' Answering Yes keeps the parameters already stored in each system; the update pass
            ' with True is then skipped, so the computation uses those stored values.
            If MessageBox.Show("Voulez-vous utiliser le paramétrage actuellement présent dans le système de culture pour l'évaluation ?" & Chr(13) & Chr(10) & "Dans le cas contraire l'évaluation ne pourra se faire car les éléments problématiques décrits ne trouvent de correspondance dans vos paramètres.", "Utilisation du paramétrage existant", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                LoadUserStephyparameters = True
            Else
                LoadUserStephyparameters = False
            End If
        Else
            ' With no mismatch, each system is first updated with the user's parameters (True) and
            ' only then calculated.
            LoadUserStephyparameters = True
            For Each cultureSystem In currentAlsarenCalcul.culturesSystemsList
                cultureSystem.ActualizeItksWithUserparameters(currentAlsarenCalcul.alsarenParameters, True)
            Next
        End If

        If LoadUserStephyparameters = True Then
            'on lance le calcul uniquement si une solution de fonctionnement a été trouvée (utilisation du paramétrage utilisateur)
            For Each cultureSystem In currentAlsarenCalcul.culturesSystemsList
                ' Each system receives the whole calculation object, so its results are computed
                ' against the shared parameters.
                cultureSystem.CalculateAlsarenIndicators(currentAlsarenCalcul)
            Next

            'Affichage d'erreurs détectés pendant le calcul
            IndicatorsResultsWithError = False
            ' The flag is reset just before this call, so the error window opens only when this
            ' call reports a problem.
            sentenceIndicatorsErrors = currentAlsarenCalcul.getSentenceItksIndicatorsResultsPb(IndicatorsResultsWithError)
            If IndicatorsResultsWithError Then
                ' The problem text is converted to emphasized HTML and shown in a separate
                ' non-modal window, so the results are still displayed beneath it.
                Dim frm_error As New frm_visualiserHTML(Utilities.FilesFunctions.convertHTMLwithEmphasis(sentenceIndicatorsErrors), "pbDetected", "problèmes lors du calcul des indicateurs")
                frm_error.Show()
            End If

            'affichage
            DisplayIndicatorsResults()
            ' Marks the calculation as changed so that it differs from what was last saved.
            userModificationSinceSave = True
        End If
    End Sub

    ''' <summary>
    ''' Builds an empty sub-item styled for one indicator of a culture system: orange-red and
    ''' underlined when the system's average result for that indicator mobilizes user parameters,
    ''' and bold when the indicator is a bold one. The caller sets the text and background.
    ''' </summary>
    Public Function getSubItem(ByRef listViewItem As System.Windows.Forms.ListViewItem, _
                                    ByRef currentCultureSystem As Data.CultureSystem, _
                                    ByRef currentIndicator As Data.IndicatorResult _
                                    ) As System.Windows.Forms.ListViewItem.ListViewSubItem

        Dim subItem As New System.Windows.Forms.ListViewItem.ListViewSubItem
        Dim indicatorManagement As New Data.IndicatorsResult

        ' The three fonts derive from the row's font, so only the style changes and size and
        ' family match the row. listViewItem is used for nothing else.
        Dim boldUnderlineFont As New Font(listViewItem.Font, FontStyle.Bold + FontStyle.Underline)
        Dim underlineFont As New Font(listViewItem.Font, FontStyle.Underline)
        Dim boldFont As New Font(listViewItem.Font, FontStyle.Bold)

        ' Indicators are looked up by name, so the name in the displayed indicator list must match
        ' the one stored in the system's average results.
        If currentCultureSystem.averageIndicatorsResult.getIndicator(currentIndicator.resultValue.name).mobilizingUserParameters = True Then
            subItem.ForeColor = Color.OrangeRed
            ' Bold and underline combine, so an indicator that is both bold and user-parameter
            ' based gets the bold underlined font.
            If indicatorManagement.getBold(currentIndicator.resultValue.name) = True Then
                subItem.Font = boldUnderlineFont
            Else
                subItem.Font = underlineFont
            End If
        Else
            If indicatorManagement.getBold(currentIndicator.resultValue.name) = True Then
                subItem.Font = boldFont
            End If
        End If

        Return subItem

    End Function


    ''' <summary>
    ''' Same styling as the culture-system overload, but driven by one itinerary's own results
    ''' (itkResults) instead of the system average; used by the per-system tabs.
    ''' </summary>
    Public Function getSubItem(ByRef listViewItem As System.Windows.Forms.ListViewItem, _
                                  ByRef currentItk As Data.Itk, _
                                  ByRef currentIndicator As Data.IndicatorResult _
                                  ) As System.Windows.Forms.ListViewItem.ListViewSubItem

        Dim subItem As New System.Windows.Forms.ListViewItem.ListViewSubItem
        Dim indicatorManagement As New Data.IndicatorsResult

        Dim boldUnderlineFont As New Font(listViewItem.Font, FontStyle.Bold + FontStyle.Underline)
        Dim underlineFont As New Font(listViewItem.Font, FontStyle.Underline)
        Dim boldFont As New Font(listViewItem.Font, FontStyle.Bold)

        ' The flag comes from this itinerary's result for the indicator, so two itineraries of the
        ' same system can be styled differently.
        If currentItk.itkResults.getIndicator(currentIndicator.resultValue.name).mobilizingUserParameters = True Then
            subItem.ForeColor = Color.OrangeRed
            If indicatorManagement.getBold(currentIndicator.resultValue.name) = True Then
                subItem.Font = boldUnderlineFont
            Else
                subItem.Font = underlineFont
            End If
        Else
            If indicatorManagement.getBold(currentIndicator.resultValue.name) = True Then
                subItem.Font = boldFont
            End If
        End If

        Return subItem

    End Function
    ''' <summary>
    ''' Fills ListViewIndicatorsResults with one row per displayed indicator. Columns are name,
    ''' unit, the reference system's absolute value, then each alternative as its value plus the
    ''' percentage difference from the reference. The tab page argument is not read.
    ''' </summary>
    Private Sub InitializeListViewIndicatorsComparatorCulturalSystems(ByRef tabPageCompare As TabPage)


        Dim relativeValue As Double
        Dim listViewItem As System.Windows.Forms.ListViewItem
        Dim culturalSystemRefExists As Boolean
        Dim boldFont As System.Drawing.Font
        Dim subItem As System.Windows.Forms.ListViewItem.ListViewSubItem
        Dim subItem2 As System.Windows.Forms.ListViewItem.ListViewSubItem

        'intialisation des colonnes
        ListViewIndicatorsResults.Items.Clear()
        ' Columns are rebuilt on every display because the number of systems, and so of columns,
        ' can change between calculations.
        ListViewIndicatorsResults.Columns.Clear()
        ListViewIndicatorsResults.View = View.Details
        With ListViewIndicatorsResults
            .Columns.Add("Indicateurs", 200, HorizontalAlignment.Center)
            .Columns.Add("unité", 80, HorizontalAlignment.Center)

            'colonnes : système de culture de référence
            For Each culturalSystem As Data.CultureSystem In currentAlsarenCalcul.culturesSystemsList
                ' Reference columns are added before alternative columns, so the sub-items added
                ' below must follow the same order: reference first, then alternatives in list
                ' order.
                If culturalSystem.isCultureSystemRef = True Then
                    .Columns.Add(culturalSystem.name & " (réf.)", 100, HorizontalAlignment.Center)
                End If
            Next

            'colonnes : systèmes de culture alternatif
            For Each culturalSystem As Data.CultureSystem In currentAlsarenCalcul.culturesSystemsList
                ' Alternative columns are labelled as a percentage of the reference, matching the
                ' " (+ x %)" or " (- x %)" suffix written into their cells.
                If culturalSystem.isCultureSystemRef = False Then
                    .Columns.Add(culturalSystem.name & " (% à la réf.)", 140, HorizontalAlignment.Center)
                End If
            Next
        End With

        'initialisation des lignes d'indicateurs !
        Dim indicatorManagement As New Data.IndicatorsResult
        Dim compteur As Integer = 0
        ' compteur counts rows only for alternating background colours; row 0 is light gray, row 1
        ' beige, and so on.
        For Each indicator As Data.IndicatorResult In indicatorManagement.getIndicatorsDisplayed
            listViewItem = New System.Windows.Forms.ListViewItem
            ' The background is set on the item and on each sub-item because sub-items keep their
            ' own style once UseItemStyleForSubItems is False.
            listViewItem.BackColor = getColorItem(compteur)
            ' Without this, WinForms would paint every sub-item with the row's style and ignore
            ' the per-cell fonts and colours set by getSubItem.
            listViewItem.UseItemStyleForSubItems = False

            'Indicator name
            boldFont = New Drawing.Font(listViewItem.Font, Drawing.FontStyle.Bold)
            ' Bold indicators act as headings shown flush left; the others are indented by three
            ' spaces to read as their children.
            If indicatorManagement.getBold(indicator.resultValue.name) = True Then
                listViewItem.Font = boldFont
                listViewItem.Text = indicator.resultValue.name
            Else
                listViewItem.Text = "   " & indicator.resultValue.name
            End If

            'Indicator Unit
            subItem = New System.Windows.Forms.ListViewItem.ListViewSubItem
            subItem.BackColor = getColorItem(compteur)
            subItem.Text = indicator.resultValue.unit
            listViewItem.SubItems.Add(subItem)

            'indicator : system de culture de reference = 100%
            culturalSystemRefExists = False
            ' relativeValue is the reference value used as the denominator for every alternative
            ' below; the calculate button is enabled only while exactly one reference system is
            ' listed.
            relativeValue = -1
            For Each culturalSystem As Data.CultureSystem In currentAlsarenCalcul.culturesSystemsList
                If culturalSystem.isCultureSystemRef = True Then

                    'capture du resultat
                    subItem2 = getSubItem(listViewItem, culturalSystem, indicator)
                    subItem2.BackColor = getColorItem(compteur)
                    ' Indicators whose name contains IFT, "Temps de passage" or "Nombre de
                    ' passages" keep one decimal; all others are rounded to whole numbers. For
                    ' example 12.34 shows as "12.3" or "12". Math.Round uses banker's rounding, so
                    ' 2.5 becomes 2.
                    relativeValue = culturalSystem.averageIndicatorsResult.getIndicator(indicator.resultValue.name).getResultValue
                    'troncature du resultat si besoin
                    If indicator.resultValue.name.Contains("IFT") Or _
                       indicator.resultValue.name.Contains("Temps de passage") Or _
                       indicator.resultValue.name.Contains("Nombre de passages") Then
                        subItem2.Text = Math.Round(relativeValue, 1)
                    Else
                        subItem2.Text = Math.Round(relativeValue, 0)
                    End If

                    'Ajout Sub item
                    listViewItem.SubItems.Add(subItem2)
                End If
            Next

            'indicator : système de culture de référence à comparer = % de reference
            For Each culturalSystem As Data.CultureSystem In currentAlsarenCalcul.culturesSystemsList
                ' The percentage is value divided by reference, times 100. For example a reference
                ' of 200 and an alternative of 150 give 75, which is shown as "150 (- 25 %)"; 260
                ' would give 130, shown as "260 (+ 30 %)".
                If culturalSystem.isCultureSystemRef = False Then

                    'capture du resultat
                    Dim relativecurrentValue As Double = (culturalSystem.averageIndicatorsResult.getIndicator(indicator.resultValue.name).getResultValue() / relativeValue) * 100

                    'création du sub item
                    subItem2 = getSubItem(listViewItem, culturalSystem, indicator)
                    subItem2.BackColor = getColorItem(compteur)
                    ' Values of these three indicator families keep one decimal. The percentage
                    ' also keeps one decimal, except for "Nombre de passages", where it is rounded
                    ' to a whole percent.
                    If indicator.resultValue.name.Contains("IFT") Or _
                      indicator.resultValue.name.Contains("Temps de passage") Or _
                      indicator.resultValue.name.Contains("Nombre de passages") Then

                        'capture du resultat
                        If indicator.resultValue.name.Contains("Nombre de passages") Then
                            ' Exactly 100 percent falls in the Else branch and shows as "(+ 0 %)".
                            If relativecurrentValue < 100 Then
                                subItem2.Text = Math.Round(culturalSystem.averageIndicatorsResult.getIndicator(indicator.resultValue.name).getResultValue, 1) & " (- " & Math.Round(100 - relativecurrentValue, 0) & " %)"
                            Else
                                subItem2.Text = Math.Round(culturalSystem.averageIndicatorsResult.getIndicator(indicator.resultValue.name).getResultValue, 1) & " (+ " & Math.Round(relativecurrentValue - 100, 0) & " %)"
                            End If
                        Else
                            If relativecurrentValue < 100 Then
                                subItem2.Text = Math.Round(culturalSystem.averageIndicatorsResult.getIndicator(indicator.resultValue.name).getResultValue, 1) & " (- " & Math.Round(100 - relativecurrentValue, 1) & " %)"
                            Else
                                subItem2.Text = Math.Round(culturalSystem.averageIndicatorsResult.getIndicator(indicator.resultValue.name).getResultValue, 1) & " (+ " & Math.Round(relativecurrentValue - 100, 1) & " %)"
                            End If
                        End If
                    Else
                        'capture du resultat
                        If relativecurrentValue < 100 Then
                            ' For all other indicators both the value and the percentage are whole
                            ' numbers, e.g. "1530 (- 12 %)".
                            subItem2.Text = Math.Round(culturalSystem.averageIndicatorsResult.getIndicator(indicator.resultValue.name).getResultValue, 0) & " (- " & Math.Round(100 - relativecurrentValue, 0) & " %)"
                        Else
                            subItem2.Text = Math.Round(culturalSystem.averageIndicatorsResult.getIndicator(indicator.resultValue.name).getResultValue, 0) & " (+ " & Math.Round(relativecurrentValue - 100, 0) & " %)"
                        End If
                    End If
                    ' A zero reference makes the Double division give an infinite or NaN ratio;
                    ' the text is cut at " (" and given " (-)", so "3.5 (+ … %)" becomes "3.5
                    ' (-)".
                    If relativeValue = 0 Then
                        subItem2.Text = subItem2.Text.Remove(subItem2.Text.IndexOf(" (")) & " (-)"
                    End If

                    'Ajout du sub item
                    listViewItem.SubItems.Add(subItem2)
                End If
            Next

            ' Every row gets a name, a unit, and one cell per system, so the cells line up with
            ' the columns built above.
            ListViewIndicatorsResults.Items.Add(listViewItem)

            compteur = compteur + 1
        Next


    End Sub

    ''' <summary>
    ''' Builds a new list view for one culture system: one row per displayed indicator and one
    ''' column per itinerary, showing each itinerary's own rounded result with the same styling
    ''' rules as the comparison view.
    ''' </summary>
    Private Function GetCultureSystemListViewIndicators(ByRef cultureSystemDisplay As Data.CultureSystem) As System.Windows.Forms.ListView
        Dim listViewItem As System.Windows.Forms.ListViewItem
        Dim boldFont As System.Drawing.Font
        Dim subItem As System.Windows.Forms.ListViewItem.ListViewSubItem
        Dim subItem2 As System.Windows.Forms.ListViewItem.ListViewSubItem

        Dim listViewCultureSystem As New ListView
        Dim randomGen As New Random
        ' The control name is a random number between 0 and 9,999,999; nothing here looks the
        ' control up by that name.
        Dim randomNumber As Integer = randomGen.Next(0, 10000000)
        listViewCultureSystem.Name = "ListView" & randomNumber
        listViewCultureSystem.View = View.Details
        ' Size and position are copied from the comparison list view, so each system tab shows its
        ' list in the same place as the comparison tab.
        listViewCultureSystem.Size = New Size(ListViewIndicatorsResults.Size.Width, ListViewIndicatorsResults.Size.Height)
        listViewCultureSystem.Location = New Point(ListViewIndicatorsResults.Location.X, ListViewIndicatorsResults.Location.Y)
        listViewCultureSystem.FullRowSelect = True
        With listViewCultureSystem
            .Columns.Add("Indicateurs", 200, HorizontalAlignment.Center)
            .Columns.Add("unité", 60, HorizontalAlignment.Center)
            ' Column order follows itkList, and the loop over itkList below adds cells in that
            ' same order.
            For Each currentItk As Data.Itk In cultureSystemDisplay.itkList
                .Columns.Add(currentItk.itkName.value, 80, HorizontalAlignment.Center)
            Next
        End With

        'initialisation des lignes d'indicateurs !
        Dim indicatorManagement As New Data.IndicatorsResult
        Dim compteur As Integer = 0
        For Each indicator As Data.IndicatorResult In indicatorManagement.getIndicatorsDisplayed
            listViewItem = New System.Windows.Forms.ListViewItem
            listViewItem.BackColor = getColorItem(compteur)
            listViewItem.UseItemStyleForSubItems = False
            'Indicator name
            boldFont = New Drawing.Font(listViewItem.Font, Drawing.FontStyle.Bold)
            If indicatorManagement.getBold(indicator.resultValue.name) = True Then
                listViewItem.Font = boldFont
                listViewItem.Text = indicator.resultValue.name
            Else
                listViewItem.Text = "   " & indicator.resultValue.name
            End If

            'Indicator Unit
            subItem = New System.Windows.Forms.ListViewItem.ListViewSubItem
            subItem.BackColor = getColorItem(compteur)
            subItem.Text = indicator.resultValue.unit
            listViewItem.SubItems.Add(subItem)

            ' Each cell is styled from that itinerary's results via the Data.Itk overload of
            ' getSubItem.
            For Each currentItk As Data.Itk In cultureSystemDisplay.itkList
                'capture du resultat
                subItem2 = getSubItem(listViewItem, currentItk, indicator)
                subItem2.BackColor = getColorItem(compteur)
                ' Same rounding rule as the comparison view: one decimal for IFT, "Temps de
                ' passage" and "Nombre de passages", whole numbers otherwise, with no percentage
                ' since there is no reference here.
                If indicator.resultValue.name.Contains("IFT") Or _
                  indicator.resultValue.name.Contains("Temps de passage") Or _
                  indicator.resultValue.name.Contains("Nombre de passages") Then

                    subItem2.Text = Math.Round(currentItk.itkResults.getIndicator(indicator.resultValue.name).getResultValue, 1)
                Else
                    subItem2.Text = Math.Round(currentItk.itkResults.getIndicator(indicator.resultValue.name).getResultValue, 0)

                End If

                'Ajout du sub item
                listViewItem.SubItems.Add(subItem2)

            Next

            ' Rows share the alternating colours of the comparison view, so a given indicator has
            ' the same background on every tab.
            listViewCultureSystem.Items.Add(listViewItem)
            compteur = compteur + 1
        Next

        Return listViewCultureSystem
    End Function

    ''' <summary>
    ''' Even counters give light gray and odd ones beige, e.g. 0 → LightGray and 3 → Beige.
    ''' </summary>
    Public Function getColorItem(ByVal counterIndicator As Integer) As System.Drawing.Color
        If counterIndicator Mod 2 = 0 Then
            Return Color.LightGray
        Else
            Return Color.Beige
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the results tabs. The comparison tab is kept and refilled, every other tab is
    ''' removed, and one new tab is added per culture system in list order.
    ''' </summary>
    Private Sub DisplayIndicatorsResults()
        Dim tabPageCompareCulturalSystems As New TabPage
        Dim listOldTabPageCulture As New List(Of System.Windows.Forms.TabPage)
        Dim oldtabPageCulture As TabPage
        Dim newlistViewIndicators As ListView
        Dim tabPageCulture As System.Windows.Forms.TabPage


        'mémorisation des anciennes reférences de page
        For Each oldtabPageCulture In TabControlIndicatorsResults.TabPages
            ' The comparison page is recognised only by its control name; if the name differs, it
            ' is removed along with the system tabs.
            If oldtabPageCulture.Name = "TabPageCompareCulturalSystems" Then
                tabPageCompareCulturalSystems = oldtabPageCulture
            Else
                listOldTabPageCulture.Add(oldtabPageCulture)
            End If
        Next

        'supression des anciennes pages
        For Each oldtabPageCulture In listOldTabPageCulture
            ' Pages are collected first and removed afterwards because removing from TabPages
            ' while enumerating it would break the loop.
            TabControlIndicatorsResults.TabPages.Remove(oldtabPageCulture)
        Next
        ' Refills ListViewIndicatorsResults in place; the list view stays wherever the designer
        ' placed it.
        InitializeListViewIndicatorsComparatorCulturalSystems(tabPageCompareCulturalSystems)


        'affichage des onglets représentant les cultures
        For Each culturalSystem In currentAlsarenCalcul.culturesSystemsList
            tabPageCulture = New System.Windows.Forms.TabPage
            With tabPageCulture
                ' The tab caption is the system name followed by its input and sale price contexts
                ' in parentheses, separated by a slash.
                .Text = culturalSystem.name & "(" & culturalSystem.priceContextImputs.value & "/" & culturalSystem.priceContextHarvestSell.value & ")"
                .Name = culturalSystem.name
            End With

            ' Each tab gets a freshly built list view, so results from an earlier calculation are
            ' not reused.
            newlistViewIndicators = GetCultureSystemListViewIndicators(culturalSystem)
            tabPageCulture.Controls.Add(newlistViewIndicators)

            ' Add the new tab pages to the TabControl.
            TabControlIndicatorsResults.TabPages.Add(tabPageCulture)
        Next

    End Sub

    ''' <summary>
    ''' Loads a culture system from a .sdc file and always adds it as an alternative; the user must
    ''' mark a reference explicitly.
    ''' </summary>
    Private Sub ButtonAddCultureSystem_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAddCultureSystem.Click
        Try
            Dim openFileDialog As New OpenFileDialog
            Dim dlgReponse As DialogResult
            ' The folder under the executable's directory is created if absent, so the dialog
            ' always opens there.
            Dim directoryCultureSystem As String = main.repertoireEXE & "\systèmes de culture"

            If Not System.IO.Directory.Exists(directoryCultureSystem) Then
                System.IO.Directory.CreateDirectory(directoryCultureSystem)
            End If
            openFileDialog.InitialDirectory = directoryCultureSystem

            openFileDialog.Filter = "syst de cult(*.sdc)|*.sdc"
            dlgReponse = New DialogResult
            dlgReponse = openFileDialog.ShowDialog

            If dlgReponse = DialogResult.OK Then
                ' deSerialiser reads the chosen file; any exception it throws ends in the message
                ' box below, and the list is left unchanged.
                Dim culturalSystem As Data.CultureSystem = Data.CultureSystem.deSerialiser(openFileDialog.FileName)

                culturalSystem.isCultureSystemRef = False
                currentAlsarenCalcul.culturesSystemsList.Add(culturalSystem)
                ' Only the selection lists are redrawn; results shown on the tabs stay as they
                ' were until the next calculation.
                RefreshCulturalSystems()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Removes the selected alternative systems, found by the name shown in their first column.
    ''' </summary>
    Private Sub ButtonDelCultureSystem_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDelCultureSystemAlternative.Click
        Dim listCultureToDeleted As New List(Of Data.CultureSystem)

        ' Systems are gathered first and removed afterwards, so removal does not change the
        ' selection while it is being walked.
        For Each listViewItemCulture As System.Windows.Forms.ListViewItem In ListViewCultureSystemsAlternative.SelectedItems
            listCultureToDeleted.Add(currentAlsarenCalcul.getCulturalSystem(listViewItemCulture.SubItems.Item(0).Text))
        Next

        For Each culturalSystem In listCultureToDeleted
            currentAlsarenCalcul.culturesSystemsList.Remove(culturalSystem)
        Next
        RefreshCulturalSystems()
    End Sub

    ''' <summary>
    ''' Replaces the whole calculation with one read from a .cs file, then redraws both the
    ''' selection lists and the results.
    ''' </summary>
    Private Sub ButtonImportResults_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImportResults.Click
        Try
            Dim openFileDialog As New OpenFileDialog
            Dim dlgReponse As DialogResult
            Dim directoryAlsarenCalcul As String = main.repertoireEXE & "\Calcul Alsaren"
            If Not System.IO.Directory.Exists(directoryAlsarenCalcul) Then
                System.IO.Directory.CreateDirectory(directoryAlsarenCalcul)
            End If
            openFileDialog.InitialDirectory = directoryAlsarenCalcul
            openFileDialog.Filter = "calcul alsaren(*.cs)|*.cs"
            dlgReponse = New DialogResult
            dlgReponse = openFileDialog.ShowDialog

            If dlgReponse = DialogResult.OK Then
                ' The two-argument If keeps the current calculation when deSerialiser returns
                ' Nothing, so a failed load leaves the form's data as it was.
                currentAlsarenCalcul = If(CalculateurAlsaren.Data.AlsarenCalcul.deSerialiser(openFileDialog.FileName), currentAlsarenCalcul)
                RefreshCulturalSystems()
                ' Results are displayed straight from the loaded object without recalculating, so
                ' they show what was stored in the file.
                DisplayIndicatorsResults()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the whole calculation to a .cs file in the "Calcul Alsaren" folder beside the
    ''' executable.
    ''' </summary>
    Private Sub ButtonSaveResults_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSaveResults.Click
        Dim saveFileDialog As New SaveFileDialog
        Dim dlgReponse As DialogResult
        Dim directoryAlsarenCalcul As String = main.repertoireEXE & "\Calcul Alsaren"
        If Not System.IO.Directory.Exists(directoryAlsarenCalcul & "\") Then
            System.IO.Directory.CreateDirectory(directoryAlsarenCalcul & "\")
        End If
        saveFileDialog.InitialDirectory = directoryAlsarenCalcul
        ' Year, month and day are appended without padding, so month 3 and day 7 add "37" after
        ' the year digits.
        saveFileDialog.FileName = "calcul Alsaren " & System.DateTime.Now.Year & System.DateTime.Now.Month & System.DateTime.Now.Day
        saveFileDialog.Filter = "calcul alsaren(*.cs)|*.cs"
        dlgReponse = saveFileDialog.ShowDialog

        If dlgReponse = DialogResult.OK Then
            ' The success message appears only when serialiser returns True; a False result shows
            ' nothing.
            If currentAlsarenCalcul.serialiser(saveFileDialog.FileName) Then MsgBox("Les informations du calcul : " & saveFileDialog.FileName & ", ont été exportées avec succès")
        End If
    End Sub

    ''' <summary>
    ''' Exports a drawing of the systems as a bitmap, creates an HTML file, opens it in a new Excel
    ''' instance, and then lets the calculation write into the open workbooks.
    ''' </summary>
    Private Sub ButtonDisplayExcelResults_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDisplayExcelResults.Click
        ' The bitmap is written before Excel starts, so it is already on disk when the export
        ' runs.
        Dim bitmapResult As Bitmap = currentAlsarenCalcul.getCulturalSystemsDrawing

        ' CreateDirectory does nothing when the folder already exists, so this call is enough
        ' before writing the bitmap.
        System.IO.Directory.CreateDirectory(main.repertoireEXE & "\Résultats indicateurs (excel)\")
        Using bitmapFile As IO.FileStream = IO.File.Create(main.repertoireEXE & "\Résultats indicateurs (excel)\" & "Description des systèmes.bmp")
            bitmapResult.Save(bitmapFile, Imaging.ImageFormat.Bmp)
        End Using

        Dim numFichier As Integer
        Dim is_open As Boolean
        Dim fichierAEcrire As IO.FileStream

        Dim coleg As System.Guid = New System.Guid("00024500-0000-0000-C000-000000000046")
        ' Excel is started by late binding through its ProgID and cast to the interop type, so
        ' Excel must be installed for this to work.
        Dim excel As Microsoft.Office.Interop.Excel.Application = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
        Dim listWorkBooks As Microsoft.Office.Interop.Excel.Workbooks = excel.Workbooks

        If Not System.IO.Directory.Exists(main.repertoireEXE & "\Résultats indicateurs (excel)\") Then
            System.IO.Directory.CreateDirectory(main.repertoireEXE & "\Résultats indicateurs (excel)\")

        End If

        'si le fichier est déja ouvert
        is_open = False
        numFichier = -1
        Try
            ' If the HTML file cannot be created, for example because it is still locked by an
            ' earlier Excel session, a random suffix between 0 and 999,999 is used instead.
            fichierAEcrire = IO.File.Create(main.repertoireEXE & "\Résultats indicateurs (excel)\" & "Description des systèmes.html")
        Catch ex As Exception
            is_open = True
            Dim alea As New Random
            numFichier = alea.Next(0, 1000000)
            fichierAEcrire = IO.File.Create(main.repertoireEXE & "\Résultats indicateurs (excel)\" & "Description des systèmes (" & numFichier & ").html")
        End Try

        ' The stream is closed right away so that Excel can open the file; only the file's
        ' existence matters here.
        fichierAEcrire.Dispose()

        ' Opens whichever of the two file names was actually created, as tracked by is_open and
        ' numFichier.
        If is_open = False Then
            'écriture d'un fichier html
            listWorkBooks.Open(main.repertoireEXE & "\Résultats indicateurs (excel)\" & "Description des systèmes.html")
        Else
            'écriture d'un fichier html existant, nom différent
            listWorkBooks.Open(main.repertoireEXE & "\Résultats indicateurs (excel)\" & "Description des systèmes (" & numFichier & ").html")
        End If
        ' Excel is shown before the export, so the user sees the workbook being filled.
        excel.Visible = True
        ' Only this local reference is dropped; listWorkBooks still points into the running
        ' instance and is used below.
        excel = Nothing


        ' The export writes into the workbooks collection of the Excel instance that now holds the
        ' HTML file.
        currentAlsarenCalcul.ExportationExcel(listWorkBooks)

    End Sub

    ''' <summary>
    ''' Button states are polled on each timer tick (default interval 100 ms) rather than on
    ''' selection events. The same polling shows or hides the warning button from
    ''' getTalbezoCalculValidation.
    ''' </summary>
    Private Sub TimerRefreshButton_Tick(sender As System.Object, e As System.EventArgs) Handles TimerRefreshButton.Tick
        ' ButtonSetNotCultureSystemRef is enabled only when exactly one reference is selected; it
        ' is disabled only when the selection becomes empty.
        If ListViewCulturalSystemReference.SelectedItems.Count > 0 Then
            ButtonDelCultureSystemRef.Enabled = True
            If ListViewCulturalSystemReference.SelectedItems.Count = 1 Then
                ButtonSetNotCultureSystemRef.Enabled = True
            End If
        Else
            ButtonDelCultureSystemRef.Enabled = False
            ButtonSetNotCultureSystemRef.Enabled = False
        End If


        If ListViewCultureSystemsAlternative.SelectedItems.Count > 0 Then
            ButtonDelCultureSystemAlternative.Enabled = True
            If ListViewCultureSystemsAlternative.SelectedItems.Count = 1 Then
                ButtonSetCultureSystemRef.Enabled = True
            End If
        Else
            ButtonDelCultureSystemAlternative.Enabled = False
            ButtonSetCultureSystemRef.Enabled = False
        End If


        ' The calculation needs exactly one reference system; with none or several, the button
        ' stays disabled.
        If ListViewCulturalSystemReference.Items.Count = 1 Then
            ButtonCalculate.Enabled = True
        Else
            ButtonCalculate.Enabled = False
        End If
        ' This is evaluated on every tick, so the method is called roughly ten times per second.
        If currentAlsarenCalcul.getTalbezoCalculValidation() = False Then
            ButtonConsultUserModifications.Visible = True
        Else
            ButtonConsultUserModifications.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Makes the selected alternative the only reference: every other system, including a former
    ''' reference, is set to non-reference.
    ''' </summary>
    Private Sub ButtonSetCultureSystemRef_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSetCultureSystemRef.Click
        For Each culturalSystem As Data.CultureSystem In currentAlsarenCalcul.culturesSystemsList
            ' Systems are matched by name against the first column, so each system whose name
            ' equals the selection's name becomes a reference.
            If culturalSystem.getName = ListViewCultureSystemsAlternative.SelectedItems(0).SubItems.Item(0).Text Then
                culturalSystem.setIsCultureSystemRef(True)
            Else
                culturalSystem.setIsCultureSystemRef(False)
            End If
        Next
        RefreshCulturalSystems()
    End Sub

    ''' <summary>
    ''' Writes a full indicator report into a new Excel workbook, saves it under the chosen .xls
    ''' name, and shows it in Excel.
    ''' </summary>
    Private Sub ButtonReportVisualization_Click(sender As System.Object, e As System.EventArgs) Handles ButtonReportVisualization.Click
        If Not System.IO.Directory.Exists(main.repertoireEXE & "\Résultats indicateurs (excel)\") Then
            System.IO.Directory.CreateDirectory(main.repertoireEXE & "\Résultats indicateurs (excel)\")
        End If
        Dim SaveFileDialog1 As New SaveFileDialog()
        SaveFileDialog1.Filter = "Excel File|*.xls"
        SaveFileDialog1.Title = "Save an Excel File"
        SaveFileDialog1.FileName = "rapport evaluation complet"
        SaveFileDialog1.InitialDirectory = main.repertoireEXE & "\Résultats indicateurs (excel)\"
        Dim dlgReponse As DialogResult = SaveFileDialog1.ShowDialog()

        ' The empty Then branch makes a cancelled dialog or a blank name do nothing.
        If dlgReponse <> DialogResult.OK OrElse SaveFileDialog1.FileName = "" Then
        Else


            Dim coleg As System.Guid = New System.Guid("00024500-0000-0000-C000-000000000046")
            ' Excel is started before the target path is checked, so the failure branch below must
            ' close the workbook and quit Excel.
            Dim excel As Microsoft.Office.Interop.Excel.Application = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
            Dim excelWorkBook As Microsoft.Office.Interop.Excel.Workbook = excel.Workbooks.Add()
            Dim excelWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = excelWorkBook.ActiveSheet()

            'efface le fichier si il existe
            Dim fileName As String = SaveFileDialog1.FileName
            Dim is_writable As Boolean = False
            Dim stream_test As IO.FileStream
            Try
                ' OpenWrite creates the file when it is missing; opening and closing it only
                ' proves the path can be written.
                stream_test = IO.File.OpenWrite(fileName)
                stream_test.Close()
                is_writable = True
            Catch ex As Exception
                is_writable = False
                MsgBox("Impossible d'enregistrer le fichier : " & fileName & vbCrLf & ex.Message)
            End Try
            ' On failure the unsaved workbook is closed and Excel quit before leaving, so no
            ' hidden instance is left running.
            If Not is_writable Then
                excelWorkBook.Close(False)
                excel.Quit()
                Exit Sub
            End If
            ' Deleting the test or earlier file lets SaveAs write a new file at that path.
            If IO.File.Exists(fileName) Then
                IO.File.Delete(fileName)
            End If

            ' The report content is written into the new workbook before it is saved.
            currentAlsarenCalcul.ExportationExcelIndicatorsCalculation(excelWorkBook)

            ' After SaveAs, the saved file is opened again through Workbooks.Open and Excel is
            ' made visible.
            excelWorkBook.SaveAs(fileName)
            excel.Workbooks.Open(fileName)
            excel.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Both branches clear the flag, so afterwards every system, the selected one included, is
    ''' non-reference and all of them move to the alternatives list.
    ''' </summary>
    Private Sub ButtonSetNotCultureSystemRef_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSetNotCultureSystemRef.Click
        For Each culturalSystem As Data.CultureSystem In currentAlsarenCalcul.culturesSystemsList
            If culturalSystem.getName = ListViewCulturalSystemReference.SelectedItems(0).SubItems.Item(0).Text Then
                culturalSystem.setIsCultureSystemRef(False)
            Else
                culturalSystem.setIsCultureSystemRef(False)
            End If
        Next
        RefreshCulturalSystems()
    End Sub

    ''' <summary>
    ''' Removes the selected reference systems by name, using the same collect-then-remove pattern
    ''' as the alternative list.
    ''' </summary>
    Private Sub ButtonDelCultureSystemRef_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDelCultureSystemRef.Click
        Dim listCultureToDeleted As New List(Of Data.CultureSystem)

        For Each listViewItemCulture As System.Windows.Forms.ListViewItem In ListViewCulturalSystemReference.SelectedItems
            listCultureToDeleted.Add(currentAlsarenCalcul.getCulturalSystem(listViewItemCulture.SubItems.Item(0).Text))
        Next

        For Each culturalSystem In listCultureToDeleted
            currentAlsarenCalcul.culturesSystemsList.Remove(culturalSystem)
        Next
        RefreshCulturalSystems()
    End Sub

    ''' <summary>
    ''' Shows the validation text from the calculation; the button is visible only while
    ''' getTalbezoCalculValidation returns False.
    ''' </summary>
    Private Sub ButtonConsultUserModifications_Click(sender As System.Object, e As System.EventArgs) Handles ButtonConsultUserModifications.Click
        Dim sentence As String = currentAlsarenCalcul.getTalbezoValidationSentence()
        MsgBox(sentence)
    End Sub

    Private Sub frm_calculate_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
    End Sub


    Private Sub frm_calculate_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Resetting here means a closed form never reports unsaved changes.
        userModificationSinceSave = False
    End Sub

    Private Sub frm_calculate_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
