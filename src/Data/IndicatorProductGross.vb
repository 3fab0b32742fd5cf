' Computes a crop system's gross product. It sums, over every annual and then every multi-annual
' harvest of the itk, crop frequency as a percentage times yield times the crop's sell price under
' the system's price context. setEntries records the price context and one yield/price pair per
' harvest for the entries report, and GetEntriesTab exposes only the price context row.
' CalculateIndicator reads the same harvests again, writes the total into
' indicatorsResult.productGross and flags user-modified crops on that same object. Any exception
' during the sum makes it return False without storing a total.
Imports System.Collections.Generic
Namespace Data
<Serializable()> _
Public Class IndicatorProductGross
    Inherits IndicatorResult

    Public priceContextHarvestSell As New ParameterString


    ''' <summary>
    ''' One entry per harvest, annual ones first and then multi-annual, in itk order. setEntries
    ''' appends without clearing, so each call adds a further set.
    ''' </summary>
    Public indicatorsParameters As New List(Of indicatorProductGrossParameters)

    <Serializable()> _
    Public Structure indicatorProductGrossParameters
        Public recoltProductivity As parameterValue
        Public sellPriceContext As parameterValue
    End Structure

    Sub New()
        MyBase.new()
    End Sub

    Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
        MyBase.new(resultname, resultUnit, frenchDescription)
    End Sub

#Region "parametersEntriesStory"
    ''' <summary>
    ''' The price is resolved through each harvest's crop for the system's price context, so
    ''' sellPriceContext holds the crop's price under that context, not the context itself.
    ''' </summary>
    Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)

        Me.priceContextHarvestSell = culturalSystem.priceContextHarvestSell

        For Each itkHarvestparameters As ItkRecolteParameters In itk.harvest_Recolts
            Dim parameters As New indicatorProductGrossParameters
            parameters.recoltProductivity = itkHarvestparameters.harvest_Productivity
            parameters.sellPriceContext = itkHarvestparameters.harvest_Culture.getPriceContextHarvestSellValue(culturalSystem.priceContextHarvestSell)

            indicatorsParameters.Add(parameters)
        Next

        For Each itkHarvestMultiAnnualParameters As ItkPluriAnnualRecolte In itk.harvestMultiAnnual_Recolts
            Dim parameters As New indicatorProductGrossParameters
            parameters.recoltProductivity = itkHarvestMultiAnnualParameters.harvestMultiAnnual_Productivity
            parameters.sellPriceContext = itkHarvestMultiAnnualParameters.harvestMultiAnnual_Culture.getPriceContextHarvestSellValue(culturalSystem.priceContextHarvestSell)

            indicatorsParameters.Add(parameters)
        Next

    End Sub


    Overrides Function GetEntriesTab() As String(,)
        ' Bounds of 2,2 give a 3×3 table. Only row 1 is filled, with the price context's name,
        ' value and unit in columns 0, 1 and 2, so rows 0 and 2 stay Nothing.
        Dim entriesTab(2, 2) As String

        Me.AddInfoparameterValueEntriesToTable(1, entriesTab, Me.priceContextHarvestSell)

        Return entriesTab
    End Function

#End Region


#Region "Treatment"


    Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean
        Dim run As Boolean = True

        Try

            Me.formulaGeneral = "somme de (fréquence X rendement X prix de vente culture) pour chaque récolte renseignée"

            Dim productGrossTotal As Double = 0

            ' Each term is frequency/100 × yield × price, with every factor taken through
            ' getMaxValueAndZero and indicatorsResult.productGross passed in. For example, a 50 %
            ' frequency, a yield of 8 and a price of 150 add 0.5 × 8 × 150 = 600.
            For Each itkHarvestParameters As ItkRecolteParameters In itk.harvest_Recolts
                productGrossTotal += (itkHarvestParameters.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.productGross) / 100) * itkHarvestParameters.harvest_Productivity.getMaxValueAndZero(indicatorsResult.productGross) * itkHarvestParameters.harvest_Culture.getPriceContextHarvestSellValue(currentAlsarenCulturalSystem.priceContextHarvestSell).getMaxValueAndZero(indicatorsResult.productGross)

                'récupération des bool informant de la non certifiation des paramètres pour la mise en avent des résultats
                Me.CheckMobilisingUserParameters(indicatorsResult.productGross, itkHarvestParameters.harvest_Culture)
            Next

            ' Multi-annual harvests add to the same running total with the same formula, so the
            ' result does not separate the two kinds.
            For Each itkHarvestMultiAnnualParameters As ItkPluriAnnualRecolte In itk.harvestMultiAnnual_Recolts
                productGrossTotal += (itkHarvestMultiAnnualParameters.harvestMultiAnnual_CultureFrequency.getMaxValueAndZero(indicatorsResult.productGross) / 100) * itkHarvestMultiAnnualParameters.harvestMultiAnnual_Productivity.getMaxValueAndZero(indicatorsResult.productGross) * itkHarvestMultiAnnualParameters.harvestMultiAnnual_Culture.getPriceContextHarvestSellValue(currentAlsarenCulturalSystem.priceContextHarvestSell).getMaxValueAndZero(indicatorsResult.productGross)

                'récupération des bool informant de la non certifiation des paramètres pour la mise en avent des résultats
                Me.CheckMobilisingUserParameters(indicatorsResult.productGross, itkHarvestMultiAnnualParameters.harvestMultiAnnual_Culture)
            Next

            ' The total is stored on indicatorsResult.productGross rather than on Me, and the crop
            ' flags above go to that same object.
            indicatorsResult.productGross.setResultValue(productGrossTotal)

        Catch ex As Exception
            run = False
        End Try

        Return run
    End Function

#End Region

End Class

End Namespace
