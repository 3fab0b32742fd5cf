' Holds the per-hectare work and material parameters plus two indicator calculators: a nitrogen
' balance and a gross margin. WorkMaterialParameters keeps three parameterValue figures. Each of
' its getters reads one figure and then records checks against the IndicatorResult it is given.
' IndicatorBasculeBilan subtracts harvest exports from fertilizer nitrogen inputs, reading the itk
' directly and building a French formula text as it goes. IndicatorBruteMargin subtracts
' operational charges from gross product. Its CalculateIndicator uses the indicators stored by
' setEntries, so setEntries must run first; otherwise it works on the empty default
' IndicatorResult objects.
Namespace Data
#Region "Classer parametres"
<Serializable()>
Public Class WorkMaterialParameters

    Inherits Parameter
    'Fp materielTravail coutMateriel
    Public workName As String = ""
    Public materialName As String = ""

    Public CMMO As New parameterValue("CMMO", -1, "€/ha", False)
    Public NRJcost As New parameterValue("Coûts NRJ", -1, "GJ/ha", False)
    Public workingTime As New parameterValue("Temps de passage", -1, "h/ha", False)


    Sub New()

    End Sub


    ''' <summary>
    ''' Runs the empty constructor, so the three fields already exist from their initializers; only
    ''' their value members are overwritten here.
    ''' </summary>
    Public Sub New(workName As String, materialName As String, CMMOValue As Double, NRJcostValue As Double, workingTime As Double)
        Me.New()
        Me.workName = workName
        Me.materialName = materialName
        Me.CMMO.value = CMMOValue
        Me.NRJcost.value = NRJcostValue
        Me.workingTime.value = workingTime
    End Sub

    ''' <summary>
    ''' No return type is declared, so the Double comes back boxed as Object. The value is read
    ''' before the two checks, so the checks cannot change the returned number. The same ByRef
    ''' result is both the target and the first argument of each check.
    ''' </summary>
    Public Function GetMaxWorkingTimeValueAndZero(ByRef indicatorResult As IndicatorResult)
        Dim result As Double = workingTime.getMaxValueAndZero(indicatorResult)

        indicatorResult.checkValueAndAddIndicatorPb(indicatorResult, workingTime, Me)

        indicatorResult.CheckMobilisingUserParameters(indicatorResult, Me)
        Return result
    End Function

    ''' <summary>
    ''' Same sequence as the working-time getter, applied to the energy cost figure.
    ''' </summary>
    Public Function GetMaxNRJCostValueAndZero(ByRef indicatorResult As IndicatorResult)
        Dim result As Double = NRJcost.getMaxValueAndZero(indicatorResult)

        indicatorResult.checkValueAndAddIndicatorPb(indicatorResult, NRJcost, Me)

        indicatorResult.CheckMobilisingUserParameters(indicatorResult, Me)
        Return result
    End Function


    ''' <summary>
    ''' Same sequence again, applied to the CMMO figure.
    ''' </summary>
    Public Function GetMaxCmmoValueAndZero(ByRef indicatorResult As IndicatorResult)
        Dim result As Double = CMMO.getMaxValueAndZero(indicatorResult)

        indicatorResult.checkValueAndAddIndicatorPb(indicatorResult, CMMO, Me)

        indicatorResult.CheckMobilisingUserParameters(indicatorResult, Me)
        Return result
    End Function


    ''' <summary>
    ''' Uses Or rather than OrElse, so all five comparisons are evaluated. A Nothing argument
    ''' throws. VB string comparison treats Nothing and "" as equal. Doubles are compared exactly,
    ''' so a NaN value always counts as different.
    ''' </summary>
    Public Function isDifferentThan(ByRef otherWorkMaterialParameters As WorkMaterialParameters)
        Dim result As Boolean = False
        If otherWorkMaterialParameters.workName <> Me.workName Or _
           otherWorkMaterialParameters.materialName <> Me.materialName Or _
           otherWorkMaterialParameters.NRJcost.value <> Me.NRJcost.value Or _
           otherWorkMaterialParameters.CMMO.value <> Me.CMMO.value Or _
           otherWorkMaterialParameters.workingTime.value <> Me.workingTime.value Then
            result = True
        End If
        Return result
    End Function
End Class

#End Region



#Region "classer resultats indicateurs"

<Serializable()>
Public Class IndicatorBasculeBilan
    Inherits IndicatorResult


    ''' <summary>
    ''' stocke les parametres liés aux indicateurs
    ''' </summary>
    <Serializable()>
    Structure indicatorBasculeBilanParameters
        Dim recoltProductivity As parameterValue
        Dim harvest_exportStraw As parameterBool
        Dim exportCoefficientNCornAndStraw As parameterValue
        Dim harvest_exportStrawFrequency As parameterValue
        Dim exportCoefficientNCorn As parameterValue
    End Structure


    Public fertilizerMineral_QuantityNitrogenImput As New parameterValue
    Public fertilizerOrganical_QuantityNitrogenImput As New parameterValue
    ''' <summary>
    ''' One entry per harvest, annual harvests first. setEntries only appends and never clears, so
    ''' calling it twice duplicates every entry.
    ''' </summary>
    Public indicatorsParameters As New List(Of indicatorBasculeBilanParameters)


    ''' <summary>
    ''' Constructeur par defaut
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' constructeur a partir du resultname et du resultUnit
    ''' </summary>
    ''' <param name="resultname"></param>
    ''' <param name="resultUnit"></param>
    Sub New(resultname As String, resultUnit As String, frenchDescription As String)
        Me.New()
        ' resultValue and frenchDescription come from the IndicatorResult base class; only the
        ' name and unit of the result are set here.
        Me.resultValue.name = resultname
        Me.resultValue.unit = resultUnit
        Me.frenchDescription = frenchDescription
    End Sub

    ''' <summary>
    ''' remplit les entrees et les parametres
    ''' </summary>
    Public Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)

        ' Copies references, so these fields share the itk's parameterValue objects rather than
        ' snapshots.
        Me.fertilizerMineral_QuantityNitrogenImput = itk.fertilizerMineral_QuantityNitrogenImput
        Me.fertilizerOrganical_QuantityNitrogenImput = itk.fertilizerOrganical_QuantityNitrogenImput

        For Each recolt As ItkRecolteParameters In itk.harvest_Recolts
            Dim temp As New indicatorBasculeBilanParameters
            temp.recoltProductivity = recolt.harvest_Productivity
            temp.harvest_exportStraw = recolt.harvest_exportStraw
            temp.exportCoefficientNCornAndStraw = recolt.harvest_Culture.exportCoefficientNCornAndStraw
            temp.harvest_exportStrawFrequency = recolt.harvest_exportStrawFrequency
            temp.exportCoefficientNCorn = recolt.harvest_Culture.exportCoefficientNCorn
            indicatorsParameters.Add(temp)
        Next

        ' Multi-annual harvests have no straw export, so harvest_exportStraw and
        ' harvest_exportStrawFrequency stay Nothing in these entries.
        For Each recolt As ItkPluriAnnualRecolte In itk.harvestMultiAnnual_Recolts
            Dim temp As New indicatorBasculeBilanParameters
            temp.recoltProductivity = recolt.harvestMultiAnnual_Productivity
            temp.exportCoefficientNCornAndStraw = recolt.harvestMultiAnnual_Culture.exportCoefficientNCornAndStraw
            temp.exportCoefficientNCorn = recolt.harvestMultiAnnual_Culture.exportCoefficientNCorn
            indicatorsParameters.Add(temp)
        Next

    End Sub


    ''' <summary>
    ''' renvoi un tableau des entrees pour les exporters
    ''' </summary>
    Public Overrides Function GetEntriesTab() As String(,)

        ' VB array bounds are inclusive, so this allocates 7 rows by 3 columns; rows 0 and 1
        ' receive the mineral and organic inputs.
        Dim result(6, 2) As String

        Me.AddInfoparameterValueEntriesToTable(0, result, Me.fertilizerMineral_QuantityNitrogenImput)
        Me.AddInfoparameterValueEntriesToTable(1, result, Me.fertilizerOrganical_QuantityNitrogenImput)
        Return result
    End Function

    ''' <summary>
    ''' calcul de la valeur de l'indicateur
    ''' </summary>
    ''' <param name="indicatorsResult"> </param>
    ''' <param name="currentAlsarenCulturalSystem"></param>
    ''' <param name="itk"></param>
    ''' <param name="alsarenCalcul"></param>
    Public Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean
        Dim result As Boolean = True

        Try

            Dim totalNitrogenInputAmount As Double = 0
            ' Reset before appending, so repeated calculations do not stack formula text.
            formulaGeneral = ""
            ' Every read in this method passes indicatorsResult.resultBascule to
            ' getMaxValueAndZero. Example: mineral 100 plus organic 50 gives a starting balance of
            ' 150.
            totalNitrogenInputAmount += itk.fertilizerMineral_QuantityNitrogenImput.getMaxValueAndZero(indicatorsResult.resultBascule)
            formulaGeneral += itk.fertilizerMineral_QuantityNitrogenImput.name

            totalNitrogenInputAmount += itk.fertilizerOrganical_QuantityNitrogenImput.getMaxValueAndZero(indicatorsResult.resultBascule)
            formulaGeneral += " + " + itk.fertilizerOrganical_QuantityNitrogenImput.name

            ' calcul de l'exportation de N par l'ensemble de la culture
            formulaGeneral += " - somme de (si exportation pailles / fanes = « oui », alors fréquence export pailles, sinon 0 X rendement grain X fréquence récolte X coefficient export N pailles exportées) pour chaque récolte renseignée"

            For Each recolt As ItkRecolteParameters In itk.harvest_Recolts 'boucle sur les récoltes annuelles
                Dim exportStrawFrequency As Double = 0

                ' Without straw export the factor stays 0, and this harvest removes nothing in
                ' this first loop.
                If recolt.harvest_exportStraw.value.booleanValue = True Then
                    ' si export de paille, la fréquence d'export est liée à la récolte
                    exportStrawFrequency = recolt.harvest_exportStrawFrequency.getMaxValueAndZero(indicatorsResult.resultBascule) / 100
                End If

                ' Frequencies are percentages, hence the divisions by 100. Example: straw
                ' frequency 50, yield 80, culture frequency 100, straw and grain coefficient 0.5
                ' gives 0.5 × 80 × 1 × 0.5 = 20, so the balance drops to 130.
                totalNitrogenInputAmount -= exportStrawFrequency * recolt.harvest_Productivity.getMaxValueAndZero(indicatorsResult.resultBascule) *
                                            (recolt.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.resultBascule) / 100) *
                                            recolt.harvest_Culture.exportCoefficientNCornAndStraw.getMaxValueAndZero(indicatorsResult.resultBascule)
            Next

            formulaGeneral += "- somme de (si exportation pailles / fanes = « oui », alors (1 - fréquence export paille), sinon 1 X rendement grain X fréquence récolte X coefficient export N pailles restituées) pour chaque récolte renseignéee"


            ' Second pass over the same annual harvests, for the portion that is not exported as
            ' straw. The mobilising-parameter check runs only in this loop, once per harvest.
            For Each recolt As ItkRecolteParameters In itk.harvest_Recolts 'boucle sur les récoltes annuelles
                Me.CheckMobilisingUserParameters(Me, recolt.harvest_Culture)

                ' Starts at 1 so a harvest without straw export counts its whole grain
                ' coefficient. Continuing the example: (1 − 0.5) × 1 × 80 × 1.2 = 48, leaving 82.
                Dim exportStrawFrequency As Double = 1
                If recolt.harvest_exportStraw.value.booleanValue = True Then
                    ' si export de paille, la fréquence d'export est liée à la récolte
                    exportStrawFrequency = 1 - recolt.harvest_exportStrawFrequency.getMaxValueAndZero(indicatorsResult.resultBascule) / 100
                End If

                totalNitrogenInputAmount -= exportStrawFrequency * (recolt.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.resultBascule) / 100) *
                                            recolt.harvest_Productivity.getMaxValueAndZero(indicatorsResult.resultBascule) *
                                            recolt.harvest_Culture.exportCoefficientNCorn.getMaxValueAndZero(indicatorsResult.resultBascule)
            Next

            formulaGeneral += " - somme de (rendement fourrage X Fréquence récolte X coefficient export N pailles exportées) pour chaque récolte pluriannuelle renseignée"
            For Each recolt As ItkPluriAnnualRecolte In itk.harvestMultiAnnual_Recolts 'boucle sur les récoltes pluriannuelles
                Me.CheckMobilisingUserParameters(Me, recolt.harvestMultiAnnual_Culture)

                ' Example: frequency 50, forage yield 10, coefficient 2 gives 0.5 × 10 × 2 = 10.
                totalNitrogenInputAmount -= recolt.harvestMultiAnnual_CultureFrequency.getMaxValueAndZero(indicatorsResult.resultBascule) / 100 *
                                            recolt.harvestMultiAnnual_Productivity.getMaxValueAndZero(indicatorsResult.resultBascule) *
                                            recolt.harvestMultiAnnual_Culture.exportCoefficientNCornAndStraw.getMaxValueAndZero(indicatorsResult.resultBascule)
            Next

            ' Written directly to resultValue.value; the check below then reads the value back
            ' through resultBascule.getResultValue.
            resultValue.value = totalNitrogenInputAmount

            ' A negative balance is clamped to 0 through setResultValue, so the indicator is never
            ' reported below zero.
            If indicatorsResult.resultBascule.getResultValue(Me) < 0 Then
                setResultValue(0)
            End If

        Catch ex As Exception
            ' Any exception only yields False. resultValue and formulaGeneral keep whatever was
            ' written before the failure.
            result = False
        End Try
        Return result
    End Function


End Class




<Serializable()> _
Public Class IndicatorBruteMargin
    Inherits IndicatorResult

    ''' <summary>
    ''' Replaced by references to the shared indicators in setEntries; until then these are empty
    ''' default instances.
    ''' </summary>
    Public productGross As New IndicatorResult
    Public chargeOperational As New IndicatorResult

    ''' <summary>
    ''' Constructeur par defaut
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' constructeur a partir du resultname et du resultUnit
    ''' </summary>
    ''' <param name="resultname"></param>
    ''' <param name="resultUnit"></param>
    Sub New(resultname As String, resultUnit As String, frenchDescription As String)
        Me.New()
        Me.resultValue.name = resultname
        Me.resultValue.unit = resultUnit
        Me.frenchDescription = frenchDescription
    End Sub

    ''' <summary>
    ''' remplit les entrees
    ''' </summary>
    Public Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)
        Me.productGross = indicatorsResult.productGross
        Me.chargeOperational = indicatorsResult.chargeOperational
    End Sub


    ''' <summary>
    ''' renvoi un tableau des entrees pour les exporters
    ''' </summary>
    Public Overrides Function GetEntriesTab() As String(,)

        ' Two rows by three columns, exactly the two entries added below.
        Dim result(1, 2) As String

        Me.AddInfoparameterValueEntriesToTable(0, result, Me.productGross.resultValue)
        Me.AddInfoparameterValueEntriesToTable(1, result, Me.chargeOperational.resultValue)
        Return result
    End Function


    ''' <summary>
    ''' calcul de la valeur de l'indicateur
    ''' </summary>
    ''' <param name="indicatorsResult"> </param>
    ''' <param name="currentAlsarenCulturalSystem"></param>
    ''' <param name="itk"></param>
    ''' <param name="currentAlsarenCalcul"></param>
    Public Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean
        Dim result As Boolean = True

        Try

            ' Both terms are read through indicatorsResult.marginBrute. Example: product 1200
            ' minus charges 450 gives 750. No clamping is applied, so the margin can be negative.
            Me.setResultValue(Me.productGross.getResultValue(indicatorsResult.marginBrute) - Me.chargeOperational.getResultValue(indicatorsResult.marginBrute))

            ' Built after the value, so if reading either result throws, the formula keeps its
            ' previous text.
            formulaGeneral = productGross.frenchDescription + " - " + chargeOperational.frenchDescription
        Catch ex As Exception
            result = False
        End Try
        Return result
    End Function
End Class
#End Region

End Namespace
