' Holds one crop's parameters as labelled parameterValue fields, each created with a label, the
' value -1 and a unit. setParametersValues loads most of them from plain numbers.
' SetCoefficientKSeedCostParameters derives the seed-cost coefficient K from the density unit, the
' seed-cost unit and the thousand-grain weight. getParametersCultureTable then exports a
' fixed-order, rounded array, so K must be computed first or it is read as -1.
' getParameterFromName maps a grid column header back to the matching field by its default label
' and unit.
Imports CalculateurAlsaren.Data

Namespace Data
<Serializable()> _
Public Class CultureParameters
    Inherits Parameter

    'Cette classe contiendra les valeurs de paramètres pour une culture
    Public name As String = ""
    ''' <summary>
    ''' Reported by getMultiAnnualValue as a French word rather than a Boolean.
    ''' </summary>
    Public multiAnnualCulture As Boolean = False

    'GENERAL PARAMETERS
    'STEP 1 (culture und soil management)
    'semis density unit
    Public semisDensityUnit As String = "gr/m2"

    ''' <summary>
    ''' Every parameterValue starts at -1, which SetCoefficientKSeedCostParameters treats as "not
    ''' entered" for pmg and which otherwise passes unchanged into the exported table.
    ''' </summary>
    Public seedCostValu As New parameterValue("coût semence (Valeur)", -1, "", False)
    ''' <summary>
    ''' Only the unit text of this field is used: SetCoefficientKSeedCostParameters compares it,
    ''' lower-cased and with its exact spacing, against a fixed list of cost units.
    ''' </summary>
    Public seedCostUnit As New parameterValue("coût semence (unité)", -1, "€/kg", False)
    Public pmg As New parameterValue("Poids de Mille Grains (gramme) à renseigner si l'unité de densité de semis est exprimée en gr/m2", -1, "g", False)
    ''' <summary>
    ''' Written only by SetCoefficientKSeedCostParameters; setParametersValues leaves it untouched,
    ''' along with pmg, seedCostUnit and the density unit.
    ''' </summary>
    Public coefficientSeedCostK As New parameterValue("Coefficient K pour le calcul des charges : tel que Charges semences (€/ha = Densité * coût semences * K", -1, "", False)

    'STEP 2 (culture harvest and ftilizers management)
    Public exportCoefficientNCorn As New parameterValue("Coefficient d'exportation d'azote pailles/fanes non exportées", -1, "kg N/T", False)
    ''' <summary>
    ''' getParameterFromName can tell this field from exportCoefficientNCorn because neither label
    ''' is a substring of the other ("fanes exportées" against "fanes non exportées").
    ''' </summary>
    Public exportCoefficientNCornAndStraw As New parameterValue("Coefficient d'exportation d'azote pailles/fanes exportées", -1, "kg N/T", False)
    Public exportCoefficientP As New parameterValue("Coefficient d'exportation en P", -1, "Kg P/T", False)
    Public exportCoefficientK As New parameterValue("Coefficient d'exportation en K", -1, "Kg K/T", False)
    Public pci As New parameterValue("PCI de la culture", -1, "GJ/T", False)

    'ECONOMIC PARAMETERS (general)
    'prices table

    Public iftCostHerbicide As New parameterValue("Coût IFT herbicide", -1, "€/ha/unité IFT", False)
    Public iftCostInsecticides As New parameterValue("Coût IFT insecticides", -1, "€/ha/unité IFT", False)
    Public iftCostFongicides As New parameterValue("Coût IFT fongicides", -1, "€/ha/unité IFT", False)
    Public iftCostOthers As New parameterValue("Coût IFT autres", -1, "€/ha/unité IFT", False)


    ''' <summary>
    ''' One of these three prices is chosen by getPriceContextHarvestSellValue from a "bas", "moyen"
    ''' or "haut" context.
    ''' </summary>
    Public sellLowPriceContext As New parameterValue("Prix de vente : contexte prix bas", -1, "€/T", False)
    Public sellMiddlePriceContext As New parameterValue("Prix de vente : contexte prix moyen", -1, "€/T", False)
    Public sellHighPriceContext As New parameterValue("Prix de vente : contexte prix haut", -1, "€/T", False)


    ''' <summary>
    ''' Copies the name and thirteen numeric values into the matching fields in order, overwriting
    ''' any -1 placeholders.
    ''' </summary>
    Public Sub setParametersValues(ByVal name As String, ByVal seedCostValue As Double, ByVal exportCoefficientNCornValue As Double, ByVal exportCoefficientNCornAndStrawValue As Double, ByVal exportCoefficientP As Double, ByVal exportCoefficientK As Double, ByVal pciValue As Double, ByVal iftCostHerbicideValue As Double, ByVal iftCostInsecticidesValue As Double, ByVal iftCostFongicidesValue As Double, ByVal iftCostOtherValue As Double, ByVal sellLowPriceContextValue As Double, ByVal sellMiddlePriceContextValue As Double, ByVal sellHighPriceContextValue As Double)
        Me.name = name
        seedCostValu.value = seedCostValue
        exportCoefficientNCorn.value = exportCoefficientNCornValue
        exportCoefficientNCornAndStraw.value = exportCoefficientNCornAndStrawValue
        ' Me is required here and on the next line because the parameters share these fields'
        ' names; without it the assignment would target the Double argument.
        Me.exportCoefficientP.value = exportCoefficientP
        Me.exportCoefficientK.value = exportCoefficientK
        Me.pci.value = pciValue
        Me.iftCostHerbicide.value = iftCostHerbicideValue
        Me.iftCostInsecticides.value = iftCostInsecticidesValue
        Me.iftCostFongicides.value = iftCostFongicidesValue
        Me.iftCostOthers.value = iftCostOtherValue
        Me.sellLowPriceContext.value = sellLowPriceContextValue
        Me.sellMiddlePriceContext.value = sellMiddlePriceContextValue
        Me.sellHighPriceContext.value = sellHighPriceContextValue
    End Sub


    ''' <summary>
    ''' The context text is compared after ToLower, so "Haut" and "HAUT" both select the high price.
    ''' </summary>
    Public Function getPriceContextHarvestSellValue(ByVal priceContextHarvestSell As ParameterString) As parameterValue
        Dim priceContextHarvestSellValue As New parameterValue

        If priceContextHarvestSell.value.ToLower = "bas" Then
            priceContextHarvestSellValue = sellLowPriceContext
        ElseIf priceContextHarvestSell.value.ToLower = "moyen" Then
            priceContextHarvestSellValue = sellMiddlePriceContext
        ElseIf priceContextHarvestSell.value.ToLower = "haut" Then
            priceContextHarvestSellValue = sellHighPriceContext
        End If
        ' An unrecognised context returns the freshly created default parameterValue rather than
        ' one of this object's price fields.
        Return priceContextHarvestSellValue
    End Function

    ''' <summary>
    ''' Run this after the density unit, seed-cost unit and pmg are set, since it reads all three
    ''' and stores the result in coefficientSeedCostK.
    ''' </summary>
    Public Sub SetCoefficientKSeedCostParameters()

        ' K stays 1 when the density unit mentions neither "m2" nor "ha".
        Dim coefficientK As Double = 1

        'calcul du coefficient K
        'soit on a le cout du kg de semi,
        'soit on a la valeur du semi - Le cout de l'unité

        'calcul du coefficient en fonction de l'unité de densité de semis
        If semisDensityUnit.ToLower.Contains("m2") Then
            ' 10000 square metres make a hectare, so a per-m2 density becomes per hectare; "m2" is
            ' tested before "ha".
            coefficientK = 10000
        ElseIf semisDensityUnit.ToLower.Contains("ha") Then
            coefficientK = 1
        End If

        'calcul du coefficient en fonction du cout de l'unité du semi
        If seedCostUnit.unit.ToLower = "€/kg" Then
            coefficientK = coefficientK * 1
        ElseIf seedCostUnit.unit.ToLower = "€/50 000 gr" Then
            ' Example: density in grains/ha and cost in €/50 000 gr gives K = 1 / 50000 = 0.00002,
            ' so 100000 grains/ha at 150 € costs 100000 * 150 * 0.00002 = 300 €/ha.
            coefficientK = coefficientK / 50000
        ElseIf seedCostUnit.unit.ToLower = "€/75 000 gr" Then
            coefficientK = coefficientK / 75000
        ElseIf seedCostUnit.unit.ToLower = "€/150 000 gr" Then
            coefficientK = coefficientK / 150000
        ElseIf seedCostUnit.unit.ToLower = "€/300 000 gr" Then
            coefficientK = coefficientK / 300000
        ElseIf seedCostUnit.unit.ToLower = "€/1 million de gr" Then
            ' An unmatched cost unit leaves K with only the density factor.
            coefficientK = coefficientK / 1000000
        End If

        'calcul du coefficient avec le pmg
        If pmg.value <> -1 And seedCostUnit.unit.ToLower = "€/kg" Then
            ' Thousand-grain weight turns a grain count into kilograms and is skipped while it is
            ' still -1 or when the cost is already per grain count. Example: gr/m2, €/kg, pmg 40 g
            ' gives K = 10000 * 40 / 1000000 = 0.4, so
            ' 200 grains/m2 at 0.5 €/kg costs 200 * 0.5 * 0.4 = 40 €/ha.
            coefficientK = coefficientK * pmg.value / 1000000
        End If

        'on met à jour la valeur du coefficient K dans l'objet correspondant
        coefficientSeedCostK.value = coefficientK
    End Sub

    ''' <summary>
    ''' Returns 14 values whose positions are fixed, so callers read them by index: pmg, K, the two
    ''' nitrogen coefficients, P, K exports, PCI, four IFT costs, then low, middle and high prices.
    ''' </summary>
    Public Function getParametersCultureTable() As Double()

        ' The bound 13 gives indexes 0 to 13, one slot per exported parameter; the seed cost value
        ' and unit are not included.
        Dim recapTableCultureParameters(13) As Double
        Dim i As Integer = 0
        recapTableCultureParameters(i) = Math.Round(pmg.value, 4)
        i = i + 1
        ' Eight decimals keep small K values such as 0.00002 from rounding to zero.
        recapTableCultureParameters(i) = Math.Round(coefficientSeedCostK.value, 8)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(exportCoefficientNCorn.value, 1)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(exportCoefficientNCornAndStraw.value, 1)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(exportCoefficientP.value, 3)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(exportCoefficientK.value, 3)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(pci.value, 1)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(iftCostHerbicide.value, 1)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(iftCostInsecticides.value, 1)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(iftCostFongicides.value, 1)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(iftCostOthers.value, 1)
        i = i + 1
        ' Prices are rounded to whole euros per tonne; Math.Round uses banker's rounding by
        ' default, so 152.5 gives 152.
        recapTableCultureParameters(i) = Math.Round(sellLowPriceContext.value, 0)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(sellMiddlePriceContext.value, 0)
        i = i + 1
        recapTableCultureParameters(i) = Math.Round(sellHighPriceContext.value, 0)
        i = i + 1

        Return recapTableCultureParameters
    End Function


    ''' <summary>
    ''' Returns the field itself, not a copy of its label, so a caller can change the value it
    ''' holds.
    ''' </summary>
    Public Function getParameterFromName(ByVal dataGridColumnName As String) As parameterValue

        'fonction pour retrouver le paramètre correspondant au nom de la colonne du data grid

        'determine quel parametre est concerné grâce au nom de la colonne
        Dim IsFound As Boolean = True
        Dim foundParameter As New parameterValue
        ' A new instance supplies the default labels and units that grid headers are built from,
        ' so matching does not depend on this object's current data.
        Dim parametersCulture As New CultureParameters

        ' The seed cost value is matched by label alone; every later branch needs both the label
        ' and the unit in the header, and the first matching branch wins.
        If dataGridColumnName.Contains(parametersCulture.seedCostValu.name) Then
            foundParameter = seedCostValu
        ElseIf dataGridColumnName.Contains(parametersCulture.seedCostUnit.name) And dataGridColumnName.Contains(parametersCulture.seedCostUnit.unit) Then
            foundParameter = seedCostUnit
        ElseIf dataGridColumnName.Contains(parametersCulture.pmg.name) And dataGridColumnName.Contains(parametersCulture.pmg.unit) Then
            foundParameter = pmg
        ElseIf dataGridColumnName.Contains(parametersCulture.coefficientSeedCostK.name) And dataGridColumnName.Contains(parametersCulture.coefficientSeedCostK.unit) Then
            foundParameter = coefficientSeedCostK
        ElseIf dataGridColumnName.Contains(parametersCulture.exportCoefficientNCorn.name) And dataGridColumnName.Contains(parametersCulture.exportCoefficientNCorn.unit) Then
            foundParameter = exportCoefficientNCorn
        ElseIf dataGridColumnName.Contains(parametersCulture.exportCoefficientNCornAndStraw.name) And dataGridColumnName.Contains(parametersCulture.exportCoefficientNCornAndStraw.unit) Then
            foundParameter = exportCoefficientNCornAndStraw
        ElseIf dataGridColumnName.Contains(parametersCulture.exportCoefficientP.name) And dataGridColumnName.Contains(parametersCulture.exportCoefficientP.unit) Then
            foundParameter = exportCoefficientP
        ElseIf dataGridColumnName.Contains(parametersCulture.exportCoefficientK.name) And dataGridColumnName.Contains(parametersCulture.exportCoefficientK.unit) Then
            foundParameter = exportCoefficientK
        ElseIf dataGridColumnName.Contains(parametersCulture.pci.name) And dataGridColumnName.Contains(parametersCulture.pci.unit) Then
            foundParameter = pci
        ElseIf dataGridColumnName.Contains(parametersCulture.iftCostHerbicide.name) And dataGridColumnName.Contains(parametersCulture.iftCostHerbicide.unit) Then
            foundParameter = iftCostHerbicide
        ElseIf dataGridColumnName.Contains(parametersCulture.iftCostInsecticides.name) And dataGridColumnName.Contains(parametersCulture.iftCostInsecticides.unit) Then
            foundParameter = iftCostInsecticides
        ElseIf dataGridColumnName.Contains(parametersCulture.iftCostFongicides.name) And dataGridColumnName.Contains(parametersCulture.iftCostFongicides.unit) Then
            foundParameter = iftCostFongicides
        ElseIf dataGridColumnName.Contains(parametersCulture.iftCostOthers.name) And dataGridColumnName.Contains(parametersCulture.iftCostOthers.unit) Then
            foundParameter = iftCostOthers
        ElseIf dataGridColumnName.Contains(parametersCulture.sellLowPriceContext.name) And dataGridColumnName.Contains(parametersCulture.sellLowPriceContext.unit) Then
            foundParameter = sellLowPriceContext
        ElseIf dataGridColumnName.Contains(parametersCulture.sellMiddlePriceContext.name) And dataGridColumnName.Contains(parametersCulture.sellMiddlePriceContext.unit) Then
            foundParameter = sellMiddlePriceContext
        ElseIf dataGridColumnName.Contains(parametersCulture.sellHighPriceContext.name) And dataGridColumnName.Contains(parametersCulture.sellHighPriceContext.unit) Then
            foundParameter = sellHighPriceContext
        Else
            ' Reached when no label and unit pair appears in the header, as with a misspelled or
            ' renamed column.
            IsFound = False
        End If

        If IsFound = True Then
            Return foundParameter
        Else
            ' The failure is shown to the user and Nothing is returned, so callers must check the
            ' result before using it.
            MsgBox("le parametre recherché : " + dataGridColumnName + ", n'a pas été trouvé. Erreur...")
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Turns the multi-annual flag into "vrai" or "faux".
    ''' </summary>
    Public Function getMultiAnnualValue() As String
        Dim multiAnnualValueString As String = ""
        If multiAnnualCulture = True Then
            multiAnnualValueString = "vrai"
        Else
            multiAnnualValueString = "faux"
        End If

        Return multiAnnualValueString
    End Function

End Class
End Namespace
