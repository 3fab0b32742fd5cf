' A partial form that edits a working set of calculator parameters, held in
' currentAlsarenParameters, through list views, a culture grid and small editors, and saves that
' set to the current user's profile. The Refresh methods rebuild each list view's columns and rows
' from the working set. Edits go back into the working set and raise userModificationSinceSave,
' which a save clears. The culture grid is read back into the working set only by
' CreateCurrentAlsarenCultureParameters, which the save handler runs first. A timer enables the
' edit and delete buttons only for one selected entry that is user-made, or for any entry when the
' user is an administrator.
Partial Public Class frm_ParametersManagement
    Inherits System.Windows.Forms.Form
    'tout ce qui suit concerne l'onglet harvestTab. Je mets là les methodes communes utilisées dans cet onglet.


    Private Sub RefreshHarvestWorkParameters()
        ' ListView.Clear removes the columns as well as the items, so the headers below can be
        ' added again on every refresh without piling up.
        ListViewHarvest.Clear()
        ListViewHarvest.Items.Clear()
        ListViewHarvest.View = View.Details

        ' This default instance is only read for the parameter names and units shown in the
        ' headers. The same variable then serves as the loop variable below, so its value is
        ' replaced on the first pass.
        Dim work As New Data.WorkMaterialParameters
        With ListViewHarvest
            .Columns.Add("Récolte", 150, HorizontalAlignment.Center)
            .Columns.Add("matériel type", 150, HorizontalAlignment.Center)
            .Columns.Add(work.CMMO.name + " (" + work.CMMO.unit + ")", 70, HorizontalAlignment.Center)
            .Columns.Add(work.NRJcost.name + " (" + work.NRJcost.unit + ")", 70, HorizontalAlignment.Center)
            .Columns.Add(work.workingTime.name + " (" + work.workingTime.unit + ")", 70, HorizontalAlignment.Center)
        End With
        ' Each harvest work gives one row: the work name, the material name, then the three values
        ' rounded to two decimals (12.3456 shows as 12.35). The column order above must match the
        ' order of the SubItems.Add calls.
        For Each work In currentAlsarenParameters.worksMaterialsParameters_Harvest
            ' Rows are made through getListViewItem from the entry's userModification flag, not
            ' with a plain New ListViewItem.
            Dim listViewItem As ListViewItem = getListViewItem(work.userModification)
            listViewItem.Text = work.workName
            listViewItem.SubItems.Add(work.materialName)
            ' The rounded Double is turned into a String implicitly when it is passed to
            ' SubItems.Add.
            listViewItem.SubItems.Add(Math.Round(work.CMMO.value, 2))
            listViewItem.SubItems.Add(Math.Round(work.NRJcost.value, 2))
            listViewItem.SubItems.Add(Math.Round(work.workingTime.value, 2))
            ListViewHarvest.Items.Add(listViewItem)
        Next
    End Sub

    ''' <summary>
    ''' Same layout as the harvest view, filled from worksMaterialsParameters_Grinding under the
    ''' "Broyage" heading.
    ''' </summary>
    Private Sub RefreshBroyageWorkParameters()
        ListViewBroyage.Clear()
        ListViewBroyage.Items.Clear()
        ListViewBroyage.View = View.Details

        Dim work As New Data.WorkMaterialParameters
        With ListViewBroyage
            .Columns.Add("Broyage", 150, HorizontalAlignment.Center)
            .Columns.Add("matériel type", 150, HorizontalAlignment.Center)
            .Columns.Add(work.CMMO.name + " (" + work.CMMO.unit + ")", 70, HorizontalAlignment.Center)
            .Columns.Add(work.NRJcost.name + " (" + work.NRJcost.unit + ")", 70, HorizontalAlignment.Center)
            .Columns.Add(work.workingTime.name + " (" + work.workingTime.unit + ")", 70, HorizontalAlignment.Center)
        End With
        For Each work In currentAlsarenParameters.worksMaterialsParameters_Grinding
            Dim listViewItem As ListViewItem = getListViewItem(work.userModification)
            listViewItem.Text = work.workName
            listViewItem.SubItems.Add(work.materialName)
            listViewItem.SubItems.Add(Math.Round(work.CMMO.value, 2))
            listViewItem.SubItems.Add(Math.Round(work.NRJcost.value, 2))
            listViewItem.SubItems.Add(Math.Round(work.workingTime.value, 2))
            ListViewBroyage.Items.Add(listViewItem)
        Next
    End Sub

    ''' <summary>
    ''' Irrigation is a single object, not a list, so this view always gets exactly one row, with no
    ''' material column and only two value columns.
    ''' </summary>
    Private Sub RefreshIrrigationWorkParameters()
        ListViewIrrigation.Clear()
        ListViewIrrigation.Items.Clear()
        ListViewIrrigation.View = View.Details

        Dim irrigation As New Data.WorkMaterialParameters
        With ListViewIrrigation
            .Columns.Add("Irrigation", 270, HorizontalAlignment.Center)
            .Columns.Add(irrigation.CMMO.name + " (" + irrigation.CMMO.unit + ")", 120, HorizontalAlignment.Center)
            .Columns.Add(irrigation.NRJcost.name + " (" + irrigation.NRJcost.unit + ")", 120, HorizontalAlignment.Center)
        End With

        ' The single row shows the working set's irrigation entry, with both values rounded to two
        ' decimals.
        Dim listViewItem As ListViewItem = getListViewItem(currentAlsarenParameters.irrigation.userModification)
        listViewItem.Text = currentAlsarenParameters.irrigation.workName
        listViewItem.SubItems.Add(Math.Round(currentAlsarenParameters.irrigation.CMMO.value, 2))
        listViewItem.SubItems.Add(Math.Round(currentAlsarenParameters.irrigation.NRJcost.value, 2))
        ListViewIrrigation.Items.Add(listViewItem)
    End Sub

    ''' <summary>
    ''' Fertilizers get one row each, showing the energy cost and the costs for the low, middle and
    ''' high price contexts.
    ''' </summary>
    Private Sub RefreshFertilizerWorkParameters()
        ListViewFerlizerParameters.Clear()
        ListViewFerlizerParameters.Items.Clear()
        ListViewFerlizerParameters.View = View.Details

        ' As in the work views, this instance only supplies header text and is then reused as the
        ' loop variable.
        Dim fertilizerParameters As New Data.FertilizerParameters
        With ListViewFerlizerParameters
            .Columns.Add("Type d'engrais", 130, HorizontalAlignment.Center)
            .Columns.Add(fertilizerParameters.NRJCost.name + " (" + fertilizerParameters.NRJCost.unit + ")", 80, HorizontalAlignment.Center)
            .Columns.Add(fertilizerParameters.costLowPriceContext.name + " (" + fertilizerParameters.costLowPriceContext.unit + ")", 100, HorizontalAlignment.Center)
            .Columns.Add(fertilizerParameters.costMiddlePriceContext.name + " (" + fertilizerParameters.costMiddlePriceContext.unit + ")", 100, HorizontalAlignment.Center)
            .Columns.Add(fertilizerParameters.costHighPriceContext.name + " (" + fertilizerParameters.costHighPriceContext.unit + ")", 100, HorizontalAlignment.Center)
        End With
        For Each fertilizerParameters In currentAlsarenParameters.fertilizerParameters
            Dim listViewItem As ListViewItem = getListViewItem(fertilizerParameters.userModification)
            listViewItem.Text = fertilizerParameters.name
            ' Only the energy cost is rounded. The three price-context costs on the next lines are
            ' shown as stored.
            listViewItem.SubItems.Add(Math.Round(fertilizerParameters.NRJCost.value, 2))
            listViewItem.SubItems.Add(fertilizerParameters.costLowPriceContext.value)
            listViewItem.SubItems.Add(fertilizerParameters.costMiddlePriceContext.value)
            listViewItem.SubItems.Add(fertilizerParameters.costHighPriceContext.value)
            ListViewFerlizerParameters.Items.Add(listViewItem)
        Next
    End Sub

    Private Sub ButtonSaveParameters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSaveParameters.Click
        ' Nothing is read back or written unless the user answers Yes.
        If MessageBox.Show("Etes-vous sûr de vouloir écraser les paramètres existants ?",
                                           "Enregistrement des paramètres du calculateur Alsaren", MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The culture grid must be read back into currentAlsarenParameters before it is
            ' attached to the user and serialised. Otherwise edits made in the grid would not
            ' reach the saved profile.
            CreateCurrentAlsarenCultureParameters()
            ' The working set is attached to the current user before serialisation, so the profile
            ' that is written holds the latest edits.
            main.users.getCurrentUser.alsarenParameters = currentAlsarenParameters
            main.users.serialiser()
            ' This runs only after serialiser returns. If serialisation throws, the unsaved flag
            ' stays True.
            userModificationSinceSave = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds currentAlsarenParameters.culturesParameters from the rows of the culture grid. A
    ''' culture is flagged as user-modified when it is new or when a compared cell differs from the
    ''' stored culture of the same name. Rows without a name are dropped.
    ''' </summary>
    Sub CreateCurrentAlsarenCultureParameters()
        ' construit à partir des données de la table des cultures : le currentAlsarenParameters.CulturesParameters et les user modification correspondant
        Dim defaultCultureParameters As New Data.CultureParameters
        ' The rebuilt list replaces the stored one at the end, so it is built from the grid alone.
        Dim culturesParameters As New List(Of Data.CultureParameters)

        ' This flag covers the whole grid: it becomes True when any row has a compared cell that
        ' differs, and only then does the method refresh every view.
        Dim rowModification As Boolean = False
        ' Each row starts from a fresh CultureParameters with default values, and its cells
        ' overwrite them one by one.
        For Each row As DataGridViewRow In DataGridViewCulturesParameters.Rows
            Dim cultureParameters As New Data.CultureParameters
            ' Only the unit and numeric comparisons set this per-row flag. A change in the
            ' annual/multi-annual column flags the culture but does not set it.
            Dim cellModification As Boolean = False
            For Each cell As DataGridViewCell In row.Cells
                ' Cells are dispatched by header text, so renaming a column changes which branch
                ' reads it. Any header not matched below is treated as a parameter name.
                Dim header As String = DataGridViewCulturesParameters.Columns(cell.ColumnIndex).HeaderText
                ' For every cell, the modification info keeps a True already set for this row and
                ' otherwise takes the flag of the stored culture of that name, or is set to True
                ' when no such culture exists. The comparisons further down may then set it to True.
                If currentAlsarenParameters.getCultureParameters(cultureParameters.name) Is Nothing Then
                    cultureParameters.setModificationInformations(True, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
                Else
                    cultureParameters.setModificationInformations(cultureParameters.userModification Or currentAlsarenParameters.getCultureParameters(cultureParameters.name).userModification, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
                End If
                ' The selection column, in either spelling and any case, holds no parameter and is
                ' skipped.
                If header.ToLower = "selection" Or header.ToLower = "sélection" Then
                    Continue For
                ElseIf header = "Culture" Then
                    cultureParameters.name = cell.Value
                    ' Once the name is known, the flag is set from the stored culture of that
                    ' name, or True for a new name. Unlike the per-cell step above, this does not
                    ' OR in a True set by earlier cells of the row.
                    If currentAlsarenParameters.getCultureParameters(cultureParameters.name) Is Nothing Then
                        cultureParameters.setModificationInformations(True, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
                    Else
                        cultureParameters.setModificationInformations(currentAlsarenParameters.getCultureParameters(cultureParameters.name).userModification, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
                    End If
                    Continue For
                ElseIf header = "cultures fourragères annuelles/pluriannuelles" Then
                    ' The column holds the strings "vrai" or "faux". Any other value leaves the
                    ' instance's current multiAnnualCulture.
                    If cell.Value = "faux" And cultureParameters.multiAnnualCulture = True Then
                        cultureParameters.multiAnnualCulture = False
                    ElseIf cell.Value = "vrai" And cultureParameters.multiAnnualCulture = False Then
                        cultureParameters.multiAnnualCulture = True
                    End If
                    ' A new culture has no stored counterpart to compare with and is already
                    ' flagged.
                    If currentAlsarenParameters.getCultureParameters(cultureParameters.name) Is Nothing Then
                        Continue For
                    ElseIf Not cultureParameters.multiAnnualCulture = currentAlsarenParameters.getCultureParameters(cultureParameters.name).multiAnnualCulture Then
                        cultureParameters.setModificationInformations(True, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
                    End If
                    Continue For
                ElseIf header = "Unité de densité de semis" Then
                    ' The seeding density unit is copied as text and compared with the stored
                    ' culture's unit.
                    cultureParameters.semisDensityUnit = cell.Value
                    If currentAlsarenParameters.getCultureParameters(cultureParameters.name) Is Nothing Then
                        Continue For
                    ElseIf Not cultureParameters.semisDensityUnit = currentAlsarenParameters.getCultureParameters(cultureParameters.name).semisDensityUnit Then
                        cellModification = True
                        cultureParameters.setModificationInformations(True, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
                    End If
                    Continue For
                ElseIf header = defaultCultureParameters.seedCostUnit.name Then
                    cultureParameters.seedCostUnit.unit = cell.Value
                    If currentAlsarenParameters.getCultureParameters(cultureParameters.name) Is Nothing Then
                        Continue For
                    ElseIf Not cultureParameters.seedCostUnit.unit = currentAlsarenParameters.getCultureParameters(cultureParameters.name).seedCostUnit.unit Then
                        cellModification = True
                        cultureParameters.setModificationInformations(True, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
                    End If
                    Continue For
                End If
                ' Numeric text is stored as the parameter value, and "NR" is stored as -1. Other
                ' text leaves the default value, which is then compared with the stored one.
                If IsNumeric(cell.Value) Then
                    ' Every header that reaches this point must name a parameter known to
                    ' getParameterFromName, because the result is used at once.
                    cultureParameters.getParameterFromName(header).value = cell.Value
                ElseIf cell.Value = "NR" Then
                    cultureParameters.getParameterFromName(header).value = -1
                End If
                If currentAlsarenParameters.getCultureParameters(cultureParameters.name) Is Nothing Then
                    Continue For
                ElseIf Not cultureParameters.getParameterFromName(header).value = currentAlsarenParameters.getCultureParameters(cultureParameters.name).getParameterFromName(header).value Then
                    cellModification = True
                    cultureParameters.setModificationInformations(True, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
                End If
            Next

            ' cellModification resets for each row, so it is carried into rowModification before
            ' the next row starts.
            If cellModification = True Then
                rowModification = True
            End If
            'il n'est pas possible de définir directement le rowModification car row est le résultat d'une énumeration. 
            cultureParameters.SetCoefficientKSeedCostParameters() 'permet d'initier ce paramètre après lecture de paramètres depuis les datagrid
            If Not cultureParameters.name = "" Then
                culturesParameters.Add(cultureParameters)
            End If
        Next
        ' The whole list is replaced, so a culture missing from the grid is removed from
        ' currentAlsarenParameters.
        currentAlsarenParameters.culturesParameters = culturesParameters

        ' RefreshAllParameters is the same call the Load handler makes. It runs only when some
        ' compared cell differed.
        If rowModification Then
            RefreshAllParameters()
        End If
    End Sub

    Private Sub frm_ParametersManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The views are filled before the version labels are set.
        RefreshAllParameters()
        actualizeAlsarenParametersVersions()
    End Sub
    Sub actualizeAlsarenParametersVersions()
        ' The label shows the working set's version. The group box shows the version, and the name
        ' of the last exporter, stored on the current user. In this file the method runs only at
        ' load.
        LabelAlsarenParametersVersion.Text = currentAlsarenParameters.version
        GroupBoxLegende.Text = "Légende ,paramètres version : " + main.users.getCurrentUser.alsarenParameters.version _
                + " ajout de " + main.users.getCurrentUser.alsarenParameters.lastUserExportationFistName _
                + " " + main.users.getCurrentUser.alsarenParameters.lastUserExportationLastName
    End Sub

#Region "Gestion boutons et actions correspondant à l'édition des cultures intermédiaires"

    Private Sub ButtonAddIntermediateCulture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddIntermediateCulture.Click
        ' This only opens the editor. Nothing is added until the validate button is clicked.
        GroupBoxAddModifyIntermediateCulture.Enabled = True
        TextBoxIntermediateCUltureName.Select()
    End Sub

    Private Sub ButtonModifyIntermediateCulture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModifyIntermediateCulture.Click
        GroupBoxAddModifyIntermediateCulture.Enabled = True
        ' Looks up currentAlsarenParameters, the working set shown in the list.
        ' SelectedItems(0) needs a selection; the timer enables this button only when exactly one
        ' item is selected.
        Dim intermediateCultureParameters As Data.IntermediateCultureParameters = currentAlsarenParameters.getIntermediateCultureParameters(ListViewIntermediateCulturesParameters.SelectedItems(0).SubItems(0).Text)
        ' The editor is filled from the entry. Saving goes through the validate handler, which
        ' finds the entry again by the name in the text box.
        TextBoxIntermediateCUltureName.Text = intermediateCultureParameters.name
        ' Setting Value throws if the stored cost lies outside the control's Minimum–Maximum
        ' range.
        NumericUpDownIntermediateCultureCost.Value = intermediateCultureParameters.cost.value
    End Sub

    Private Sub ButtonDelIntermediateCulture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelIntermediateCulture.Click
        ' The entry is found by the name in the first column and removed by reference from the
        ' working list. If no entry matches, nothing is removed.
        currentAlsarenParameters.intermediateCulturesParameters.Remove(currentAlsarenParameters.getIntermediateCultureParameters(ListViewIntermediateCulturesParameters.SelectedItems(0).SubItems(0).Text))
        ' The list is redrawn at once, so the removed entry disappears and the selection is lost.
        RefreshIntermediateCulturesParameters()
        userModificationSinceSave = True
    End Sub

    ''' <summary>
    ''' This resets the editor after an add or a modify: it clears the name, sets the cost to -1,
    ''' redraws the list, marks unsaved changes and locks the editor. Setting -1 needs the control's
    ''' Minimum to be -1 or lower.
    ''' </summary>
    Private Sub setEmptyIntermediateCultureGroupBox()
        TextBoxIntermediateCUltureName.Text = ""
        NumericUpDownIntermediateCultureCost.Value = -1
        RefreshIntermediateCulturesParameters()
        userModificationSinceSave = True
        GroupBoxAddModifyIntermediateCulture.Enabled = False
    End Sub

    Private Sub ButtonValidateAddIntermediateCUlture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonValidateAddIntermediateCUlture.Click
        ' Whether this adds or modifies depends only on the name in the text box. Editing the name
        ' of an existing entry therefore adds a new entry and leaves the old one in place.
        If currentAlsarenParameters.getIntermediateCultureParameters(TextBoxIntermediateCUltureName.Text) Is Nothing Then
            'cas d'un nouveau paramétrage
            Dim intermediateCultureParameters As New Data.IntermediateCultureParameters
            ' A new entry is flagged as user-made by the current user, so the timer later allows
            ' that user to modify or delete it.
            intermediateCultureParameters.setModificationInformations(True, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
            intermediateCultureParameters.name = TextBoxIntermediateCUltureName.Text
            intermediateCultureParameters.cost.value = NumericUpDownIntermediateCultureCost.Value
            currentAlsarenParameters.intermediateCulturesParameters.Add(intermediateCultureParameters)

            setEmptyIntermediateCultureGroupBox()
        Else

            Dim intermediateCultureParameters As Data.IntermediateCultureParameters = currentAlsarenParameters.getIntermediateCultureParameters(TextBoxIntermediateCUltureName.Text)
            If intermediateCultureParameters.userModification Or main.users.getCurrentUser.isAdministrateur Then
                'cas où l'utilisateur a le droit d'écraper le paramétrage
                intermediateCultureParameters.cost.value = NumericUpDownIntermediateCultureCost.Value
                setEmptyIntermediateCultureGroupBox()
            Else
                'cas où le paramétrage pré-existant ne peut pas être écrasé.
                MsgBox("La culture intermédiaire : " + TextBoxIntermediateCUltureName.Text + ", existe déjà. Veuillez renseigner un autre nom")
                TextBoxIntermediateCUltureName.Select()
                ' The editor stays enabled, so the user can type another name and validate again.
                Exit Sub
            End If
        End If

    End Sub


    Private Sub ButtonParametersSourcesVisualisation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonParametersSourcesVisualisation.Click
        ' The report window is shown without blocking, and then it loads the RTF file from the
        ' Documents folder next to the executable.
        Dim sourcesVisualisation As frm_report = New frm_report("Sources bibliographiques utilisées :")
        sourcesVisualisation.Show()
        sourcesVisualisation.displayReportFile(main.repertoireEXE + "\Documents\Sources_Parametrage calculateur ALSAREN.rtf")
    End Sub

    Private Sub ButtonOrganizeNameUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonOrganizeNameUp.Click
        ' The selected entry is found by its displayed name and cloned. After the swap below, the
        ' list holds the clone in place of the original object.
        Dim intermediateCultureParameters As Data.IntermediateCultureParameters = Utilities.CloneObject.clone(currentAlsarenParameters.getIntermediateCultureParameters(ListViewIntermediateCulturesParameters.SelectedItems(0).Text))
        ' The list-view index is used directly as the index into intermediateCulturesParameters,
        ' so this relies on the view listing entries in the same order as that list.
        Dim index As Integer = ListViewIntermediateCulturesParameters.SelectedIndices(0)
        ' The first row cannot move up. For example, with [A, B, C] and C selected at index 2,
        ' slot 2 gets B and slot 1 gets the clone of C, which gives [A, C, B].
        If (index <> 0) And (index <> -1) Then
            'on affecte le meme item qui précédemment
            currentAlsarenParameters.intermediateCulturesParameters(index) = currentAlsarenParameters.intermediateCulturesParameters(index - 1) 'le contenu de l'item du dessus
            currentAlsarenParameters.intermediateCulturesParameters(index - 1) = intermediateCultureParameters 'le contenu de l'item selectionné
            RefreshIntermediateCulturesParameters()
            ' The moved row is reselected after the redraw, so repeated clicks keep moving the
            ' same entry and the timer keeps the buttons enabled.
            ListViewIntermediateCulturesParameters.Items(index - 1).Selected = True
            userModificationSinceSave = True
        End If
    End Sub
    Private Sub ButtonOrganizeNameDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonOrganizeNameDown.Click
        ' Moving down mirrors moving up: clone the selected entry, then swap it with the next
        ' slot.
        Dim intermediateCultureParameters As Data.IntermediateCultureParameters = Utilities.CloneObject.clone(currentAlsarenParameters.getIntermediateCultureParameters(ListViewIntermediateCulturesParameters.SelectedItems(0).Text))
        Dim index As Integer = ListViewIntermediateCulturesParameters.SelectedIndices(0)
        ' The last row cannot move down. With [A, B, C] and A selected, the result is [B, A, C],
        ' with index 1 reselected.
        If (index <> ListViewIntermediateCulturesParameters.Items.Count - 1) And (index <> -1) Then
            'on affecte le meme item qui précédemment
            currentAlsarenParameters.intermediateCulturesParameters(index) = currentAlsarenParameters.intermediateCulturesParameters(index + 1) 'le contenu de l'item du dessous
            currentAlsarenParameters.intermediateCulturesParameters(index + 1) = intermediateCultureParameters 'le contenu de l'item selectionné
            RefreshIntermediateCulturesParameters()
            ListViewIntermediateCulturesParameters.Items(index + 1).Selected = True
            userModificationSinceSave = True
        End If
    End Sub
#End Region


    ''' <summary>gère la visibilité des boutons modification suppression ajout...</summary>
    ''' <remarks></remarks>
    Private Sub TimerRefreshButton_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefreshButton.Tick
        ' The administration group is shown or hidden on every tick, so it follows the current
        ' user's role without any other trigger.
        If main.users.getCurrentUser.isAdministrateur Then
            GroupBoxAdministrationFonctionnality.Visible = True
        Else
            GroupBoxAdministrationFonctionnality.Visible = False
        End If

        ' Herbicides can be added only once a program type name has been typed.
        If TextBoxIntermediateCultureProgramTypeName.Text.Length > 0 Then
            ButtonAddHerbicides.Enabled = True
        Else
            ButtonAddHerbicides.Enabled = False
        End If
        'vérification qu'il n'y a pas de disfonctionnement dans l'assocation entre les lignes du datagrid et leur nom
        Dim cultureProblemList As New List(Of String)
        ' Each row's header is kept equal to the value of the row's second cell, and is rewritten
        ' whenever the two differ.
        For Each row As DataGridViewRow In DataGridViewCulturesParameters.Rows
            If row.Cells.Item(1).Value <> row.HeaderCell.Value Then
                row.HeaderCell.Value = row.Cells.Item(1).Value
            End If
        Next

        'Gestion des boutons de culture intermédiaire
        If TextBoxIntermediateCUltureName.Text.Length > 1 And NumericUpDownIntermediateCultureCost.Value >= -1 Then
            ButtonValidateAddIntermediateCUlture.Enabled = True
        Else
            ButtonValidateAddIntermediateCUlture.Enabled = False
        End If

        ' The delete, modify, up and down handlers read SelectedItems(0), so they are enabled only
        ' when exactly one item is selected. Reordering is allowed for any entry, while delete and
        ' modify need a user-made entry or an administrator.
        If ListViewIntermediateCulturesParameters.SelectedItems.Count = 1 Then
            ' The lookup result is used without a null check, so every row shown must match an
            ' entry of the working set by its first-column text.
            If currentAlsarenParameters.getIntermediateCultureParameters(ListViewIntermediateCulturesParameters.SelectedItems(0).SubItems(0).Text).userModification Or main.users.getCurrentUser.isAdministrateur Then
                ButtonDelIntermediateCulture.Enabled = True
                ButtonModifyIntermediateCulture.Enabled = True
            Else
                ButtonDelIntermediateCulture.Enabled = False
                ButtonModifyIntermediateCulture.Enabled = False
            End If
            ButtonOrganizeNameDown.Enabled = True
            ButtonOrganizeNameUp.Enabled = True
        Else
            ButtonDelIntermediateCulture.Enabled = False
            ButtonModifyIntermediateCulture.Enabled = False
            ButtonOrganizeNameDown.Enabled = False
            ButtonOrganizeNameUp.Enabled = False
        End If

        ' Each work tab below follows the same rule: one selected row, and either a user-made
        ' entry or an administrator, enables modify and delete.
        If ListViewSoilWorkParameters.SelectedItems.Count = 1 Then
            If currentAlsarenParameters.getSoilWorkParameters(ListViewSoilWorkParameters.SelectedItems(0).SubItems(0).Text).userModification Or main.users.getCurrentUser.isAdministrateur Then
                ButtonSoilWorkModifyWork.Enabled = True
                ButtonSoilWorkDelWork.Enabled = True
            Else
                ButtonSoilWorkModifyWork.Enabled = False
                ButtonSoilWorkDelWork.Enabled = False
            End If
        Else
            ButtonSoilWorkModifyWork.Enabled = False
            ButtonSoilWorkDelWork.Enabled = False
        End If

        If ListViewSemisParameters.SelectedItems.Count = 1 Then
            If currentAlsarenParameters.getSemisParameters(ListViewSemisParameters.SelectedItems(0).SubItems(0).Text).userModification Or main.users.getCurrentUser.isAdministrateur Then
                ButtonSemisModifyWork.Enabled = True
                ButtonSemisDelWork.Enabled = True
            Else
                ButtonSemisModifyWork.Enabled = False
                ButtonSemisDelWork.Enabled = False
            End If
        Else
            ButtonSemisModifyWork.Enabled = False
            ButtonSemisDelWork.Enabled = False
        End If

        If ListViewMecanicalWork.SelectedItems.Count = 1 Then
            If currentAlsarenParameters.getMecanicalWorkParameters(ListViewMecanicalWork.SelectedItems(0).SubItems(0).Text).userModification Or main.users.getCurrentUser.isAdministrateur Then
                ButtonMecanicalWorkModifyWork.Enabled = True
                ButtonMecanicalWorkDelWork.Enabled = True
            Else
                ButtonMecanicalWorkModifyWork.Enabled = False
                ButtonMecanicalWorkDelWork.Enabled = False
            End If
        Else
            ButtonMecanicalWorkModifyWork.Enabled = False
            ButtonMecanicalWorkDelWork.Enabled = False
        End If

        If ListViewEpandage.SelectedItems.Count = 1 Then
            If currentAlsarenParameters.getSpreaderWorkParameters(ListViewEpandage.SelectedItems(0).SubItems(0).Text).userModification Or main.users.getCurrentUser.isAdministrateur Then
                ButtonSpreaderWorkModifyWork.Enabled = True
                ButtonSpreaderWorkDelWork.Enabled = True
            Else
                ButtonSpreaderWorkModifyWork.Enabled = False
                ButtonSpreaderWorkDelWork.Enabled = False
            End If
        Else
            ButtonSpreaderWorkModifyWork.Enabled = False
            ButtonSpreaderWorkDelWork.Enabled = False
        End If

        If ListViewPulverisation.SelectedItems.Count = 1 Then
            If currentAlsarenParameters.getSprayWorkParameters(ListViewPulverisation.SelectedItems(0).SubItems(0).Text).userModification Or main.users.getCurrentUser.isAdministrateur Then
                ButtonSprayWorkModifyWork.Enabled = True
                ButtonSprayWorkDelWork.Enabled = True
            Else
                ButtonSprayWorkModifyWork.Enabled = False
                ButtonSprayWorkDelWork.Enabled = False
            End If
        Else
            ButtonSprayWorkModifyWork.Enabled = False
            ButtonSprayWorkDelWork.Enabled = False
        End If

        If ListViewHarvest.SelectedItems.Count = 1 Then
            If currentAlsarenParameters.getHarvestParameters(ListViewHarvest.SelectedItems(0).SubItems(0).Text).userModification Or main.users.getCurrentUser.isAdministrateur Then
                ButtonHarvestModifyWork.Enabled = True
                ButtonHarvestDelWork.Enabled = True
            Else
                ButtonHarvestModifyWork.Enabled = False
                ButtonHarvestDelWork.Enabled = False
            End If
        Else
            ButtonHarvestModifyWork.Enabled = False
            ButtonHarvestDelWork.Enabled = False
        End If

        If ListViewBroyage.SelectedItems.Count = 1 Then

            If currentAlsarenParameters.getGrindingWorkParameters(ListViewBroyage.SelectedItems(0).SubItems(0).Text).userModification Or main.users.getCurrentUser.isAdministrateur Then
                ButtonGrindingWorkModifyWork.Enabled = True
                ButtonGrindingWorkDelWork.Enabled = True
            Else
                ButtonGrindingWorkModifyWork.Enabled = False
                ButtonGrindingWorkDelWork.Enabled = False
            End If
        Else
            ButtonGrindingWorkModifyWork.Enabled = False
            ButtonGrindingWorkDelWork.Enabled = False
        End If

        ' Irrigation has no user flag check. Only an administrator can modify it, and it has no
        ' delete button.
        If ListViewIrrigation.SelectedItems.Count = 1 Then
            If main.users.getCurrentUser.isAdministrateur Then
                ButtonIrrigationModify.Enabled = True
            Else
                ButtonIrrigationModify.Enabled = False
            End If
        Else
            ButtonIrrigationModify.Enabled = False
        End If

        If ListViewFerlizerParameters.SelectedItems.Count = 1 Then
            If currentAlsarenParameters.getFertilizerParameters(ListViewFerlizerParameters.SelectedItems(0).SubItems(0).Text).userModification Or main.users.getCurrentUser.isAdministrateur Then
                ButtonFertilizerModify.Enabled = True
                ButtonFertilizerDel.Enabled = True
            Else
                ButtonFertilizerModify.Enabled = False
                ButtonFertilizerDel.Enabled = False
            End If
        Else
            ButtonFertilizerModify.Enabled = False
            ButtonFertilizerDel.Enabled = False
        End If

        ' The herbicide interculture group is editable only by administrators.
        If main.users.getCurrentUser.isAdministrateur Then
            GroupBoxIFTherbicideInterculture.Enabled = True
        Else
            GroupBoxIFTherbicideInterculture.Enabled = False
        End If

    End Sub

#Region "elements commun aux onglets de gestion des travaux mécanisés"
    ''' <summary>
    ''' Once the dialog is validated, marks the new work as user-made by the current user and
    ''' appends it to the list passed in. Callers refresh their own list view afterwards.
    ''' </summary>
    Private Sub addWork(ByRef existingWorks As List(Of Data.WorkMaterialParameters))
        ' The dialog gets this new instance and the existing list for its category. On OK, that
        ' same instance is flagged and appended.
        Dim work As New Data.WorkMaterialParameters
        Dim frm_Work As New frm_workParameters(work, existingWorks, True)
        ' Cancelling adds nothing and leaves the unsaved flag as it was.
        If frm_Work.ShowDialog() <> DialogResult.OK Then Return
        work.setModificationInformations(True, Date.Now, main.users.getCurrentUser.getCompleteNameAndAdmin)
        ' The work is appended to the end of the list passed in. Callers pass one of the category
        ' lists of currentAlsarenParameters.
        existingWorks.Add(work)
        userModificationSinceSave = True
    End Sub

    Private Sub ButtonSoilWorkAddWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSoilWorkAddWork.Click
        ' addWork does not redraw anything, so each add handler refreshes its own tab's view
        ' afterwards, even when the dialog was cancelled.
        addWork(currentAlsarenParameters.worksMaterialsParameters_SoilWork)
        RefreshSoilWorkParameters()

    End Sub

    Private Sub ButtonSemisAddWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSemisAddWork.Click
        addWork(currentAlsarenParameters.worksMaterialsParameters_seedling)
        RefreshSemisWorkParameters()
    End Sub

    Private Sub ButtonMecanicalWorkAddWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMecanicalWorkAddWork.Click
        ' The mechanical-work tab follows the same add-then-refresh order as the others.
        addWork(currentAlsarenParameters.worksMaterialsParameters_MecanicalWorks)
        RefreshMecanicalWorkParameters()
    End Sub

    Private Sub ButtonSpreaderWorkAddWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpreaderWorkAddWork.Click
        addWork(currentAlsarenParameters.worksMaterialsParameters_Spreaders)
        RefreshEpandageWorkParameters()
    End Sub

    Private Sub ButtonSprayWorkAddWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSprayWorkAddWork.Click
        ' Spray works are added to worksMaterialsParameters_Spray and shown in the spray view.
        addWork(currentAlsarenParameters.worksMaterialsParameters_Spray)
        RefreshPulverisationWorkParameters()
    End Sub

    Private Sub ButtonHarvestAddWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHarvestAddWork.Click
        addWork(currentAlsarenParameters.worksMaterialsParameters_Harvest)
        RefreshHarvestWorkParameters()
    End Sub

    Private Sub ButtonGrindingWorkAddWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrindingWorkAddWork.Click
        ' Grinding works go into worksMaterialsParameters_Grinding, which
        ' RefreshBroyageWorkParameters displays.
        addWork(currentAlsarenParameters.worksMaterialsParameters_Grinding)
        RefreshBroyageWorkParameters()
    End Sub

#End Region

End Class
