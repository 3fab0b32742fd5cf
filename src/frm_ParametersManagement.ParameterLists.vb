Imports CalculateurAlsaren.Data

Partial Public Class frm_ParametersManagement
    Inherits System.Windows.Forms.Form

#Region "Fields"

    ' Alsaren parameters used by data grid views

#End Region

#Region "Cultures_parameters"

    ''' <summary>
    ''' Rebuilds the crop grid with one row per entry of currentAlsarenParameters.culturesParameters.
    ''' The columns are added in a fixed order that the row loop below fills by index, so the two
    ''' must change together. An empty list leaves the headers and no rows.
    ''' </summary>
    Private Sub RefreshCulturesParameters()

        ' vars
        Dim culture As New CultureParameters
        ' Walks the columns in the same order as the Columns.Add calls above, one step per column.
        Dim currentColumnIndex As Integer
        Dim style_userModifiedCells As DataGridViewCellStyle
        Dim style_NOTuserModifiedCells As DataGridViewCellStyle
        ' Columns and rows are rebuilt on every call. Read-only flags and styles are therefore set
        ' again per cell from currentAlsarenParameters and the current user, not carried over from
        ' an earlier refresh.
        DataGridViewCulturesParameters.Columns.Clear()

        'creation of the selection column
        Dim cell_multianuelle As New DataGridViewCheckBoxCell
        Dim cultureSelectionColumn As New DataGridViewColumn(cell_multianuelle)
        ' This column is read-only, so the check box cannot be ticked by clicking. Only code sets
        ' it, and the row loop sets False for every crop.
        cultureSelectionColumn.ReadOnly = True
        cultureSelectionColumn.Name = "Selection"
        cultureSelectionColumn.HeaderText = "Selection"
        cultureSelectionColumn.Width = 60
        Me.DataGridViewCulturesParameters.Columns.Add(cultureSelectionColumn)


        ' transposition des noms des colonnes de la db dans le dataGrid
        Me.DataGridViewCulturesParameters.Columns.Add("Culture", "Culture")

        'creation of specific column_culture multi annual or not
        Dim perenielType As New DataGridViewComboBoxCell
        perenielType.Items.Add("vrai")
        perenielType.Items.Add("faux")
        Dim cellPerennial As New DataGridViewColumn(perenielType)
        cellPerennial.Name = "cultures fourragères annuelles/pluriannuelles"
        cellPerennial.HeaderText = "cultures fourragères annuelles/pluriannuelles"
        Me.DataGridViewCulturesParameters.Columns.Add(cellPerennial)

        'creation of specific column_unite semis
        Dim cpmbo_uniteSemis As New DataGridViewComboBoxCell
        cpmbo_uniteSemis.Items.Add("gr/m2")
        cpmbo_uniteSemis.Items.Add("gr/ha")
        cpmbo_uniteSemis.Items.Add("kg/ha")
        Dim uniteSemis As New DataGridViewColumn(cpmbo_uniteSemis)
        uniteSemis.Name = "unite Densite de semis"
        uniteSemis.HeaderText = "Unité de densité de semis"
        Me.DataGridViewCulturesParameters.Columns.Add(uniteSemis)

        ' transposition des noms des colonnes de la db dans le dataGrid
        Me.DataGridViewCulturesParameters.Columns.Add(culture.seedCostValu.name, culture.seedCostValu.name)

        'creation of specific column_semis unite cout
        Dim cpmbo_uniteSemisCout As New DataGridViewComboBoxCell
        cpmbo_uniteSemisCout.Items.Add("€/kg")
        cpmbo_uniteSemisCout.Items.Add("€/50 000 gr")
        cpmbo_uniteSemisCout.Items.Add("€/75 000 gr")
        cpmbo_uniteSemisCout.Items.Add("€/150 000 gr")
        cpmbo_uniteSemisCout.Items.Add("€/300 000 gr")
        cpmbo_uniteSemisCout.Items.Add("€/1 million de gr")
        cpmbo_uniteSemisCout.Items.Add("NR")
        Dim uniteSemisCout As New DataGridViewColumn(cpmbo_uniteSemisCout)
        uniteSemisCout.Name = culture.seedCostUnit.name
        uniteSemisCout.HeaderText = culture.seedCostUnit.name
        Me.DataGridViewCulturesParameters.Columns.Add(uniteSemisCout)


        ' transposition des noms des colonnes de la db dans le dataGrid
        Me.DataGridViewCulturesParameters.Columns.Add(culture.pmg.name, culture.pmg.name)

        'creation of specific column_coefficient K
        Dim buttonCoefficientSeedCostK As New DataGridViewButtonCell
        ' The K column is read-only at column level. Its cells show text, not an editable number.
        Dim CoefficientSeedCostK As New DataGridViewColumn(buttonCoefficientSeedCostK)
        CoefficientSeedCostK.ReadOnly = True
        CoefficientSeedCostK.Name = culture.coefficientSeedCostK.name
        CoefficientSeedCostK.HeaderText = culture.coefficientSeedCostK.name
        ' A worked example of case b: density 300 gr/m2, cost 0.40 €/kg and PMG 45 g give K =
        ' 0.45, so charges = 300 × 0.40 × 0.45 = 54 €/ha. Case d: 90 000 gr/ha at 150 €/50 000 gr
        ' gives 90 000 × 150 / 50 000 = 270 €/ha.
        Dim infoBubble As String = "------ Charges semences (en €/ha) = Densité*Coût semences* K ------" & vbCrLf
        infoBubble = infoBubble & "Pour la valeur de K, actuellement dans les paramètres en dur dans l’outil il y a 4 principales possibilités (il y a peut-être des variantes pour c et d) :" & vbCrLf
        infoBubble = infoBubble & "a. Si Unité de densité de semis = kg/ha, et Unité coût semences= €/kg" & vbCrLf
        infoBubble = infoBubble & "      alors K = 1" & vbCrLf
        infoBubble = infoBubble & "      Exemple: chanvre" & vbCrLf
        infoBubble = infoBubble & "b. Si Unité de densité de semis = gr/m2, et Unité coût semences= €/kg" & vbCrLf
        infoBubble = infoBubble & "      alors K = PMG (en g) /100" & vbCrLf
        infoBubble = infoBubble & "      Exemple: blé" & vbCrLf
        infoBubble = infoBubble & "c. Si Unité de densité de semis = gr/m2, et Unité coût semences= €/10^6 gr" & vbCrLf
        infoBubble = infoBubble & "      alors K = 0.01" & vbCrLf
        infoBubble = infoBubble & "      Exemple : colza de printemps" & vbCrLf
        infoBubble = infoBubble & "d. Si Unité de densité de semis = gr/ha, et Unité coût semences= €/50000 gr" & vbCrLf
        infoBubble = infoBubble & "      alors K = 1 / 50000" & vbCrLf
        infoBubble = infoBubble & "      Exemple : maïs grain"
        ' The tooltip only documents how K relates the two unit combos to the cost formula. No K
        ' value is derived from those combos in this method.
        CoefficientSeedCostK.ToolTipText = infoBubble
        Me.DataGridViewCulturesParameters.Columns.Add(CoefficientSeedCostK)

        ' transposition des noms des colonnes de la db dans le dataGrid
        Me.DataGridViewCulturesParameters.Columns.Add(culture.exportCoefficientNCorn.name, culture.exportCoefficientNCorn.name & " " & "(" & culture.exportCoefficientNCorn.unit & ")")
        Me.DataGridViewCulturesParameters.Columns.Add(culture.exportCoefficientNCornAndStraw.name, culture.exportCoefficientNCornAndStraw.name & " " & "(" & culture.exportCoefficientNCornAndStraw.unit & ")")
        Me.DataGridViewCulturesParameters.Columns.Add(culture.exportCoefficientP.name, culture.exportCoefficientP.name & " " & "(" & culture.exportCoefficientP.unit & ")")
        Me.DataGridViewCulturesParameters.Columns.Add(culture.exportCoefficientK.name, culture.exportCoefficientK.name & " " & "(" & culture.exportCoefficientK.unit & ")")
        ' ajout du PCI
        Me.DataGridViewCulturesParameters.Columns.Add(culture.pci.name, culture.pci.name & " " & "(" & culture.pci.unit & ")")
        'iftCostHerbicide
        Me.DataGridViewCulturesParameters.Columns.Add(culture.iftCostHerbicide.name, culture.iftCostHerbicide.name & " " & "(" & culture.iftCostHerbicide.unit & ")")
        'iftCostInsecticides
        Me.DataGridViewCulturesParameters.Columns.Add(culture.iftCostInsecticides.name, culture.iftCostInsecticides.name & " " & "(" & culture.iftCostInsecticides.unit & ")")
        'iftCostFongicides
        Me.DataGridViewCulturesParameters.Columns.Add(culture.iftCostFongicides.name, culture.iftCostFongicides.name & " " & "(" & culture.iftCostFongicides.unit & ")")
        'iftCostOthers
        Me.DataGridViewCulturesParameters.Columns.Add(culture.iftCostOthers.name, culture.iftCostOthers.name & " " & "(" & culture.iftCostOthers.unit & ")")

        ' Tarifs des grandes cultures - Ajout colonne Bas
        Me.DataGridViewCulturesParameters.Columns.Add(culture.sellLowPriceContext.name, culture.sellLowPriceContext.name & " " & "(" & culture.sellLowPriceContext.unit & ")")
        ' Tarifs des grandes cultures - Ajout colonne Moyen
        Me.DataGridViewCulturesParameters.Columns.Add(culture.sellMiddlePriceContext.name, culture.sellMiddlePriceContext.name & " " & "(" & culture.sellMiddlePriceContext.unit & ")")
        ' Tarifs des grandes cultures - Ajout colonne Haut
        Me.DataGridViewCulturesParameters.Columns.Add(culture.sellHighPriceContext.name, culture.sellHighPriceContext.name & " " & "(" & culture.sellHighPriceContext.unit & ")")

        Me.DataGridViewCulturesParameters.Rows.Clear()
        ' ajoute le nom de la ligne
        Me.DataGridViewCulturesParameters.RowHeadersWidth = 170

        ' for cells in userModified : color in green
        style_userModifiedCells = New DataGridViewCellStyle()
        style_userModifiedCells.BackColor = Color.PaleGreen

        'for not userModified cell color in red : to be modified only if admin
        style_NOTuserModifiedCells = New DataGridViewCellStyle()
        style_NOTuserModifiedCells.BackColor = Color.LightCoral

        ' creation du tableau des culture_parametres de la classe dataSheet
        Dim indexRow As Integer = 0

        ' This loop reuses the culture variable declared at the top of the method. Every column
        ' name and unit therefore has to be read from the fresh instance before this point.
        For Each culture In currentAlsarenParameters.culturesParameters
            'creation d'une ligne pour la culture stockée dans le datasheet
            Me.DataGridViewCulturesParameters.Rows.Add()
            Me.DataGridViewCulturesParameters.Rows(indexRow).HeaderCell.Value = culture.name
            ' The tooltip is the last user name followed directly, with no space, by the
            ' modification date in parentheses.
            Me.DataGridViewCulturesParameters.Rows(indexRow).HeaderCell.ToolTipText = culture.lastUserName & "(" & culture.modificationDate.ToString & ")"


            'initialisation of checkbox in false
            currentColumnIndex = 0
            ' This cast and the ones below rely on the column order: 0 is the check box column, 1
            ' a text box column, and 2, 3 and 5 combo box columns. Moving or inserting a column
            ' before index 6 makes the casts throw InvalidCastException and shifts every value
            ' written by index.
            Dim checkboxCell = CType(Me.DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex), DataGridViewCheckBoxCell)
            checkboxCell.Value = False
            currentColumnIndex += 1

            ' A executer dans le cas ou le user courant ne peux pas modifier :         
            If ((culture.userModification = False) And (Not main.users.getCurrentUser.isAdministrateur)) Then
                'Set cell to read only
                Dim Cell = CType(Me.DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex), DataGridViewTextBoxCell)
                Cell.ReadOnly = True
                'On valorise le fond de la cellule en vert CL
                Cell.Style = style_userModifiedCells
            Else
                'on remet cette cell en ReadOnly = false si celle ci est Readonly. Uniquement pour le cas ou on a upgradé un non admin en admin. Pas de pb si cell en non ReadOnly
                If (main.users.getCurrentUser.isAdministrateur) Then
                    'On valorise la cellule en vert CL si le user est admin 
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_userModifiedCells
                Else
                    'On valorise la cellule en rouge CL si le user n'est pas admin et a fourni la valeur
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_NOTuserModifiedCells
                End If
                DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).ReadOnly = False

            End If
            ' Dans tous de cas, Ajout de la valeur 
            DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = culture.name


            'list of column:
            'name, seedCostValu, seedCostUnit, =Coefficient K, importCoeficent, importCoeficentMilieu, esxportCoef, multiannual, cost(marchin), pci
            'add the isMultiAnnual(YES or NO)
            currentColumnIndex += 1

            ' A executer dans le cas ou le user courant ne peux pas modifier :         
            If ((culture.userModification = False) And (Not main.users.getCurrentUser.isAdministrateur)) Then
                'On valorise la cellule en vert CL    
                Dim Cell = CType(Me.DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex), DataGridViewComboBoxCell)
                ' DisplayStyle Nothing hides the drop-down arrow, so a locked combo cell reads as
                ' plain text.
                Cell.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                Cell.ReadOnly = True
                'On valorise le fond de la cellule en vert CL
                Cell.Style = style_userModifiedCells
            Else
                'on remet cette cell en ReadOnlyFalsw 
                If (main.users.getCurrentUser.isAdministrateur) Then
                    'On valorise la cellule en vert CL si le user est admin 
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_userModifiedCells
                Else
                    'On valorise la cellule en rouge CL si le user n'est pas admin et a fourni la valeur
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_NOTuserModifiedCells
                End If
                DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).ReadOnly = False
            End If
            ' The text must be exactly "vrai" or "faux", the Items of this combo column. A value
            ' outside Items makes the grid raise DataError when it paints the cell.
            If (culture.multiAnnualCulture = True) Then
                DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = "vrai"
            Else
                DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = "faux"
            End If


            currentColumnIndex += 1
            ' A executer dans le cas ou le user courant ne peux pas modifier :         
            If ((culture.userModification = False) And (Not main.users.getCurrentUser.isAdministrateur)) Then
                'On valorise la cellule en vert CL    
                Dim Cell = CType(Me.DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex), DataGridViewComboBoxCell)
                Cell.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                Cell.ReadOnly = True
                'On valorise le fond de la cellule en vert CL
                Cell.Style = style_userModifiedCells
            Else
                'on remet cette cell en ReadOnlyFalsw 
                If (main.users.getCurrentUser.isAdministrateur) Then
                    'On valorise la cellule en vert CL si le user est admin 
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_userModifiedCells
                Else
                    'On valorise la cellule en rouge CL si le user n'est pas admin et a fourni la valeur
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_NOTuserModifiedCells
                End If
                DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).ReadOnly = False
            End If
            ' This cell belongs to the combo column whose Items are "gr/m2", "gr/ha" and "kg/ha".
            ' The value read from semisDensityUnit must be one of those strings for the grid to
            ' display it without DataError.
            DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = culture.semisDensityUnit

            currentColumnIndex += 1
            If ((culture.userModification = False) And (Not main.users.getCurrentUser.isAdministrateur)) Then
                'On valorise la cellule en vert CL
                DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).ReadOnly = True
                DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_userModifiedCells
                ' A value of -1 marks a value that is not set and is shown as "NR" instead of the
                ' number. Both branches apply the same rule.
                If (culture.seedCostValu.value = -1) Then
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = "NR"
                Else
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = culture.seedCostValu.value
                End If
            Else

                ' A executer dans le cas ou le user courant peux modifier :
                If (main.users.getCurrentUser.isAdministrateur) Then
                    'On valorise la cellule en vert CL si le user est admin
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_userModifiedCells
                Else
                    'On valorise la cellule en rouge CL si le user n'est pas admin
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_NOTuserModifiedCells
                End If

                DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).ReadOnly = False
                If (culture.seedCostValu.value = -1) Then
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = "NR"
                Else
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = culture.seedCostValu.value
                End If
            End If

            currentColumnIndex += 1
            If ((culture.userModification = False) And (Not main.users.getCurrentUser.isAdministrateur)) Then
                'on initialise cette cell en readOnly
                Dim Cell = CType(Me.DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex), DataGridViewComboBoxCell)
                Cell.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                Cell.ReadOnly = True
                Cell.Style = style_userModifiedCells
                ' An empty unit is treated like "-1" and shown as "NR".
                If (culture.seedCostUnit.unit = "-1" Or culture.seedCostUnit.unit = "") Then
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = "NR"
                Else
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = culture.seedCostUnit.unit
                End If
            Else
                If (main.users.getCurrentUser.isAdministrateur) Then
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_userModifiedCells
                Else
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Style = style_NOTuserModifiedCells
                End If

                ' A executer dans le cas ou le user courant peux modifier :
                Me.DataGridViewCulturesParameters.Rows(indexRow).Cells(4).ReadOnly = False
                If (culture.seedCostUnit.unit = "-1" Or culture.seedCostUnit.unit = "") Then
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = "NR"
                Else
                    DataGridViewCulturesParameters.Rows(indexRow).Cells(currentColumnIndex).Value = culture.seedCostUnit.unit
                End If

            End If

            ' From here on the row uses currentUnitColumnIndex; currentColumnIndex is not advanced
            ' again for this row.
            currentColumnIndex += 1
            'la colonne buttonCoefficientSeedCostK, k, est en read only par principe donc on ne traite pas elle mais elle aura passé le if precedent
            Dim currentUnitColumnIndex As Integer = currentColumnIndex
            ' Each value from getParametersCultureTable goes into the next column, starting at
            ' index 6 (the PMG column). The order of that table must therefore match the column
            ' order built above: PMG, K, the four export coefficients, PCI, the four IFT costs,
            ' then the low, middle and high prices. A value past the last column throws, and the
            ' empty Catch below swallows it.
            For Each value As String In culture.getParametersCultureTable

                'add fields related to model multiAnnualCulture: in the correct cell of the Data grid, in the correct line corresponding to the culture
                Try
                    If ((culture.userModification = False) And (Not main.users.getCurrentUser.isAdministrateur)) Then
                        'On valorise la cellule en vert CL
                        DataGridViewCulturesParameters.Rows(indexRow).Cells(currentUnitColumnIndex).ReadOnly = True
                        DataGridViewCulturesParameters.Rows(indexRow).Cells(currentUnitColumnIndex).Style = style_userModifiedCells
                        ' Each table value is compared as text, so only the exact string "-1" is
                        ' shown as "NR".
                        If (value = "-1") Then
                            DataGridViewCulturesParameters.Rows(indexRow).Cells(currentUnitColumnIndex).Value = "NR"
                        Else
                            DataGridViewCulturesParameters.Rows(indexRow).Cells(currentUnitColumnIndex).Value = value
                        End If
                    Else

                        ' A executer dans le cas ou le user courant peux modifier :
                        If (main.users.getCurrentUser.isAdministrateur) Then
                            'On valorise la cellule en vert CL si le user est admin
                            DataGridViewCulturesParameters.Rows(indexRow).Cells(currentUnitColumnIndex).Style = style_userModifiedCells
                        Else
                            'On valorise la cellule en rouge CL si le user n'est pas admin
                            DataGridViewCulturesParameters.Rows(indexRow).Cells(currentUnitColumnIndex).Style = style_NOTuserModifiedCells
                        End If

                        DataGridViewCulturesParameters.Rows(indexRow).Cells(currentUnitColumnIndex).ReadOnly = False
                        If (value = "-1") Then
                            DataGridViewCulturesParameters.Rows(indexRow).Cells(currentUnitColumnIndex).Value = "NR"
                        Else
                            DataGridViewCulturesParameters.Rows(indexRow).Cells(currentUnitColumnIndex).Value = value
                        End If
                    End If
                    'Indicates that the displayed cell is located on the same row and wihout offset
                    currentUnitColumnIndex += 1
                Catch ex As Exception

                End Try
            Next
            'puis +1 avant la prochaine ligne
            indexRow += 1
        Next

    End Sub
#End Region

#Region "Intermediate culture"


    ''' <summary>
    ''' Rebuilds the intermediate culture list with one row per entry: name and cost value. The row
    ''' colour comes from getListViewItem.
    ''' </summary>
    Private Sub RefreshIntermediateCulturesParameters()

        ' kill the listview content
        ListViewIntermediateCulturesParameters.Clear()
        ListViewIntermediateCulturesParameters.Items.Clear()
        ListViewIntermediateCulturesParameters.View = View.Details

        'creating tmp Intermediate culture parameters, to get the parameters names 
        Dim intermediate As New IntermediateCultureParameters()

        With ListViewIntermediateCulturesParameters
            .Columns.Add("Culture intermédiaire", 150, HorizontalAlignment.Center)
            .Columns.Add(intermediate.cost.name & " (" & intermediate.cost.unit & ")", 150, HorizontalAlignment.Center)
        End With

        ' Add parameters to the Listview
        For Each tmpIntermediate As IntermediateCultureParameters In currentAlsarenParameters.intermediateCulturesParameters
            Dim lvi As ListViewItem

            ' use getListViewItem() to id the row with the user createdmodified or not
            lvi = getListViewItem(tmpIntermediate.userModification)

            ' add values in the listView
            lvi.Text = tmpIntermediate.name
            ' SubItems.Add takes a string, so the number is converted with the current culture's
            ' format, for example a comma as decimal separator under French settings.
            lvi.SubItems.Add(tmpIntermediate.cost.value)

            ListViewIntermediateCulturesParameters.Items.Add(lvi)
        Next

        ' set label containing the intermediate culture unit cost
        LabelIntermediateCultureNameUnit.Text = intermediate.cost.name & " (" & intermediate.cost.unit & ") :"

    End Sub

    ''' <summary>
    ''' Rebuilds the weeding cost list for intermediate cultures, one row per program type. It is
    ''' colour-coded the same way as the other lists.
    ''' </summary>
    Private Sub RefreshIntermediateCultureIftCost()

        ' kill the listview content
        ListViewIntermediateCultureWeeding.Clear()
        ListViewIntermediateCultureWeeding.Items.Clear()
        ListViewIntermediateCultureWeeding.View = View.Details

        'creating tmp IftIntermediateCultureParameter, to get the names 
        Dim intermediateIftCost_tmp As New IftIntermediateCultureParameter()

        With ListViewIntermediateCultureWeeding
            .Columns.Add("programme type", 100, HorizontalAlignment.Center)
            .Columns.Add(intermediateIftCost_tmp.cost.name & " (" & intermediateIftCost_tmp.cost.unit & ")", 160, HorizontalAlignment.Center)
        End With

        ' Add parameters to the Listview
        For Each intermediateIftCost As IftIntermediateCultureParameter In currentAlsarenParameters.intermediateCultureIftCosts
            Dim lvi As ListViewItem

            ' use getListViewItem() to id the row with the user createdmodified or not
            lvi = getListViewItem(intermediateIftCost.userModification)

            ' add values in the listView
            lvi.Text = intermediateIftCost.programType
            ' The cost is turned into text with the current culture's number format.
            lvi.SubItems.Add(intermediateIftCost.cost.value)

            ListViewIntermediateCultureWeeding.Items.Add(lvi)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the soil work list. The five columns (work, material type, CMMO, NRJcost,
    ''' workingTime) must stay in step with the five values added per row below. Sowing, mechanical
    ''' work, spreading and spraying use the same layout.
    ''' </summary>
    Private Sub RefreshSoilWorkParameters()

        ' kill the listview content
        ListViewSoilWorkParameters.Clear()
        ListViewSoilWorkParameters.Items.Clear()
        ListViewSoilWorkParameters.View = View.Details

        'creating tmp soil work parameters, to get the "soil work parameters" names 
        Dim soilWorkParameters_tmp As New WorkMaterialParameters()

        With ListViewSoilWorkParameters
            .Columns.Add("Travail du sol", 150, HorizontalAlignment.Center)
            .Columns.Add("matériel type", 150, HorizontalAlignment.Center)
            .Columns.Add(soilWorkParameters_tmp.CMMO.name & " (" & soilWorkParameters_tmp.CMMO.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(soilWorkParameters_tmp.NRJcost.name & " (" & soilWorkParameters_tmp.NRJcost.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(soilWorkParameters_tmp.workingTime.name & " (" & soilWorkParameters_tmp.workingTime.unit & ")", 70, HorizontalAlignment.Center)
        End With

        ' Add parameters to the Listview
        For Each soilWorkParameters As WorkMaterialParameters In currentAlsarenParameters.worksMaterialsParameters_SoilWork

            Dim lvi As ListViewItem

            ' use getListViewItem() to id the row with the user createdmodified or not
            lvi = getListViewItem(soilWorkParameters.userModification)

            ' add values in the listView
            lvi.Text = soilWorkParameters.workName
            lvi.SubItems.Add(soilWorkParameters.materialName)
            ' Math.Round to two decimals rounds a midpoint to even, so 1.125 shows as 1.12 and
            ' 1.375 as 1.38. The rounding only affects the text shown; the parameter object is
            ' left as it is.
            lvi.SubItems.Add(Math.Round(soilWorkParameters.CMMO.value, 2))
            lvi.SubItems.Add(Math.Round(soilWorkParameters.NRJcost.value, 2))
            lvi.SubItems.Add(Math.Round(soilWorkParameters.workingTime.value, 2))

            ListViewSoilWorkParameters.Items.Add(lvi)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the sowing list from worksMaterialsParameters_seedling, with the same five columns
    ''' and rounding as the soil work list.
    ''' </summary>
    Private Sub RefreshSemisWorkParameters()

        ' kill the listview content
        ListViewSemisParameters.Clear()
        ListViewSemisParameters.Items.Clear()
        ListViewSemisParameters.View = View.Details

        'creating tmp semis work parameters, to get the "semis work parameters" names 
        Dim semisWorkParameters_tmp As New WorkMaterialParameters()

        With ListViewSemisParameters
            .Columns.Add("Semis", 150, HorizontalAlignment.Center)
            .Columns.Add("matériel type", 150, HorizontalAlignment.Center)
            .Columns.Add(semisWorkParameters_tmp.CMMO.name & " (" & semisWorkParameters_tmp.CMMO.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(semisWorkParameters_tmp.NRJcost.name & " (" & semisWorkParameters_tmp.NRJcost.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(semisWorkParameters_tmp.workingTime.name & " (" & semisWorkParameters_tmp.workingTime.unit & ")", 70, HorizontalAlignment.Center)
        End With

        ' Add parameters to the Listview
        For Each semisWorkParameters As WorkMaterialParameters In currentAlsarenParameters.worksMaterialsParameters_seedling

            Dim lvi As ListViewItem

            ' use getListViewItem() to id the row with the user createdmodified or not
            lvi = getListViewItem(semisWorkParameters.userModification)

            ' add values in the listView
            lvi.Text = semisWorkParameters.workName
            lvi.SubItems.Add(semisWorkParameters.materialName)
            lvi.SubItems.Add(Math.Round(semisWorkParameters.CMMO.value, 2))
            lvi.SubItems.Add(Math.Round(semisWorkParameters.NRJcost.value, 2))
            lvi.SubItems.Add(Math.Round(semisWorkParameters.workingTime.value, 2))

            ListViewSemisParameters.Items.Add(lvi)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the mechanical work list from worksMaterialsParameters_MecanicalWorks, with the
    ''' same five columns and rounding as the soil work list.
    ''' </summary>
    Private Sub RefreshMecanicalWorkParameters()

        ' kill the listview content
        ListViewMecanicalWork.Clear()
        ListViewMecanicalWork.Items.Clear()
        ListViewMecanicalWork.View = View.Details

        'creating tmp mecanical work parameters, to get the "mecanical work parameters" names 
        Dim mecanicalWorkParameters_tmp As New WorkMaterialParameters()

        With ListViewMecanicalWork
            .Columns.Add("Travaux mécaniques", 150, HorizontalAlignment.Center)
            .Columns.Add("matériel type", 150, HorizontalAlignment.Center)
            .Columns.Add(mecanicalWorkParameters_tmp.CMMO.name & " (" & mecanicalWorkParameters_tmp.CMMO.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(mecanicalWorkParameters_tmp.NRJcost.name & " (" & mecanicalWorkParameters_tmp.NRJcost.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(mecanicalWorkParameters_tmp.workingTime.name & " (" & mecanicalWorkParameters_tmp.workingTime.unit & ")", 70, HorizontalAlignment.Center)
        End With

        ' Add parameters to the Listview
        For Each mecanicalWork_tmp As WorkMaterialParameters In currentAlsarenParameters.worksMaterialsParameters_MecanicalWorks

            Dim lvi As ListViewItem

            ' use getListViewItem() to id the row with the user createdmodified or not
            lvi = getListViewItem(mecanicalWork_tmp.userModification)

            ' add values in the listView
            lvi.Text = mecanicalWork_tmp.workName
            lvi.SubItems.Add(mecanicalWork_tmp.materialName)
            lvi.SubItems.Add(Math.Round(mecanicalWork_tmp.CMMO.value, 2))
            lvi.SubItems.Add(Math.Round(mecanicalWork_tmp.NRJcost.value, 2))
            lvi.SubItems.Add(Math.Round(mecanicalWork_tmp.workingTime.value, 2))

            Me.ListViewMecanicalWork.Items.Add(lvi)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the spreading list from worksMaterialsParameters_Spreaders, with the same five
    ''' columns and rounding as the soil work list.
    ''' </summary>
    Private Sub RefreshEpandageWorkParameters()

        ' kill the listview content
        Me.ListViewEpandage.Clear()
        Me.ListViewEpandage.Items.Clear()
        Me.ListViewEpandage.View = View.Details

        'creating tmp epandage work parameters, to get the "epandage work parameters" names 
        Dim epandageWorkParameters_tmp As New WorkMaterialParameters()

        With Me.ListViewEpandage
            .Columns.Add("Epandage", 150, HorizontalAlignment.Center)
            .Columns.Add("matériel type", 150, HorizontalAlignment.Center)
            .Columns.Add(epandageWorkParameters_tmp.CMMO.name & " (" & epandageWorkParameters_tmp.CMMO.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(epandageWorkParameters_tmp.NRJcost.name & " (" & epandageWorkParameters_tmp.NRJcost.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(epandageWorkParameters_tmp.workingTime.name & " (" & epandageWorkParameters_tmp.workingTime.unit & ")", 70, HorizontalAlignment.Center)
        End With

        ' Add epandage parameters to the Listview
        For Each epandageWork As WorkMaterialParameters In currentAlsarenParameters.worksMaterialsParameters_Spreaders

            Dim lvi As ListViewItem

            ' use getListViewItem() to id the row with the user createdmodified or not
            lvi = getListViewItem(epandageWork.userModification)

            ' add values in the listView
            lvi.Text = epandageWork.workName
            lvi.SubItems.Add(epandageWork.materialName)
            lvi.SubItems.Add(Math.Round(epandageWork.CMMO.value, 2))
            lvi.SubItems.Add(Math.Round(epandageWork.NRJcost.value, 2))
            lvi.SubItems.Add(Math.Round(epandageWork.workingTime.value, 2))

            Me.ListViewEpandage.Items.Add(lvi)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the spraying list from worksMaterialsParameters_Spray, with the same five columns
    ''' and rounding as the soil work list.
    ''' </summary>
    Private Sub RefreshPulverisationWorkParameters()

        ' kill the listview content
        Me.ListViewPulverisation.Clear()
        Me.ListViewPulverisation.Items.Clear()
        Me.ListViewPulverisation.View = View.Details

        'creating tmp spray work parameters, to get the "spray work parameters" names 
        Dim sprayWorkParameters_tmp As New WorkMaterialParameters()
        With Me.ListViewPulverisation
            .Columns.Add("Pulvérisation", 150, HorizontalAlignment.Center)
            .Columns.Add("matériel type", 150, HorizontalAlignment.Center)
            .Columns.Add(sprayWorkParameters_tmp.CMMO.name & " (" & sprayWorkParameters_tmp.CMMO.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(sprayWorkParameters_tmp.NRJcost.name & " (" & sprayWorkParameters_tmp.NRJcost.unit & ")", 70, HorizontalAlignment.Center)
            .Columns.Add(sprayWorkParameters_tmp.workingTime.name & " (" & sprayWorkParameters_tmp.workingTime.unit & ")", 70, HorizontalAlignment.Center)
        End With

        ' Add spray parameters to the Listview
        For Each sprayWork As WorkMaterialParameters In currentAlsarenParameters.worksMaterialsParameters_Spray

            Dim lvi As ListViewItem

            ' use getListViewItem() to id the row with the user createdmodified or not
            lvi = getListViewItem(sprayWork.userModification)

            ' add values in the listView
            lvi.Text = sprayWork.workName
            lvi.SubItems.Add(sprayWork.materialName)
            lvi.SubItems.Add(Math.Round(sprayWork.CMMO.value, 2))
            lvi.SubItems.Add(Math.Round(sprayWork.NRJcost.value, 2))
            lvi.SubItems.Add(Math.Round(sprayWork.workingTime.value, 2))

            Me.ListViewPulverisation.Items.Add(lvi)
        Next
    End Sub

    ''' <summary>
    ''' Get a listeviewItem, colored depending of the userModification value, used ascrieptor in some list view for user/admin management.
    ''' </summary>
    ''' <param name="userModification">the value describing if the user have modified or not the value. </param>
    Private Function getListViewItem(ByVal userModification) As ListViewItem

        ' variable declaration
        Dim lvi As New ListViewItem

        ' set color to the listView to indicate user modification or not 
        If userModification = True Then
            lvi.BackColor = Color.LightCoral
        Else
            lvi.BackColor = Color.PaleGreen
        End If

        Return lvi

    End Function

#End Region

End Class
