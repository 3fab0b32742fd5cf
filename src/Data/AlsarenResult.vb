' Defines three indicator classes that derive from IndicatorResult, either directly or through
' IndicatorCharges, and read their inputs from an Itk and a shared IndicatorsResult.
' IndicatorEnergyEfficience adds up, for every annual and multi-annual harvest, frequency × yield
' × PCI divided by the energy cost. IndicatorIft works out herbicide, insecticide, fungicide and
' other values, writes each into its matching IndicatorsResult entry, then sums those entries into
' its own result. IndicatorOperationnalCharge computes nothing here; it only lays out inherited
' charge entries. Each GetEntriesTab builds a String(,) one row at a time through
' AddInfoparameterValueEntriesToTable.
Namespace Data
    ''' <summary>
    ''' Energy-efficiency indicator. CalculateIndicator sets the value, and setEntries gathers the
    ''' per-harvest inputs that the indicator is built from.
    ''' </summary>
    <Serializable()> Public Class IndicatorEnergyEfficience
        Inherits IndicatorResult
        ''' <summary>
        ''' setEntries replaces this with the IndicatorsResult's own energyCost object. Because
        ''' IndicatorResult is a class, both then refer to the same instance.
        ''' </summary>
        Public energyCost As New IndicatorResult
        ''' <summary>
        ''' Filled only by setEntries, which adds one entry for each annual harvest and then one for
        ''' each multi-annual harvest.
        ''' </summary>
        Public indicatorsParameters As New List(Of indicatorEnergyEfficienceParameters)
        Public Sub New()
            MyBase.New()
        End Sub
        ''' <summary>
        ''' Me.New() runs the base constructor first, so resultValue already exists when its name
        ''' and unit are assigned.
        ''' </summary>
        Public Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
            Me.New()
            Me.resultValue.name = resultname
            Me.resultValue.unit = resultUnit
            Me.frenchDescription = frenchDescription
        End Sub
        ''' <summary>
        ''' Adds to indicatorsParameters without clearing it, so a second call keeps the earlier
        ''' entries and adds another copy for every harvest. Only productivity and PCI are stored;
        ''' harvest frequency is not.
        ''' </summary>
        Public Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)
            energyCost = indicatorsResult.energyCost
            ' Annual harvests are added before multi-annual ones, so list positions follow that
            ' order.
            For Each culture As ItkRecolteParameters In itk.harvest_Recolts
                Dim indicatorEnergyEfficienceParamters As New indicatorEnergyEfficienceParameters
                indicatorEnergyEfficienceParamters.recoltProductivity = culture.harvest_Productivity
                indicatorEnergyEfficienceParamters.culturePci = culture.harvest_Culture.pci
                indicatorsParameters.Add(indicatorEnergyEfficienceParamters)
            Next
            For Each culture As ItkPluriAnnualRecolte In itk.harvestMultiAnnual_Recolts
                Dim indicatorEnergyEfficienceParamters As New indicatorEnergyEfficienceParameters
                indicatorEnergyEfficienceParamters.recoltProductivity = culture.harvestMultiAnnual_Productivity
                indicatorEnergyEfficienceParamters.culturePci = culture.harvestMultiAnnual_Culture.pci
                indicatorsParameters.Add(indicatorEnergyEfficienceParamters)
            Next
        End Sub
        ''' <summary>
        ''' Array bounds in VB are inclusive, so (2,2) gives a 3×3 table; only row 0, the energy
        ''' cost, is written here.
        ''' </summary>
        Public Overrides Function GetEntriesTab() As String(,)

            Dim indicatorCharges(2, 2) As String
            AddInfoparameterValueEntriesToTable(0, indicatorCharges, energyCost.resultValue)

            Return indicatorCharges
        End Function
        ''' <summary>
        ''' Sums each annual and multi-annual harvest's share of frequency × yield × PCI, divided by
        ''' the energy cost. Returns False if anything throws or the energy cost is 0.
        ''' </summary>
        Public Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean
            ' Starts as True and becomes False only in the Catch. A NaN or infinite sum returns
            ' False directly from inside the Try.
            Dim processOk As Boolean = True
            Try

                ' Starts at 0, so an Itk with no harvests at all gives an efficiency of 0 rather
                ' than failing.
                Dim energyEfficienceValue As Double = 0

                For Each recolte As ItkRecolteParameters In itk.harvest_Recolts

                    ' Frequency is a percentage, hence the / 100. For example, frequency 50, yield
                    ' 8, PCI 17 and energy cost 20 give 0.5 × 8 × 17 / 20 = 3.4. Each term is
                    ' divided by the cost separately, which equals dividing the whole sum once.
                    energyEfficienceValue += recolte.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.energyEfficience) / 100 * recolte.harvest_Productivity.getMaxValueAndZero(indicatorsResult.energyEfficience) * recolte.harvest_Culture.pci.getMaxValueAndZero(indicatorsResult.energyEfficience) / indicatorsResult.energyCost.getResultValue(indicatorsResult.energyEfficience)
                    ' Called once per harvest with that harvest's culture, after its term has been
                    ' added.
                    CheckMobilisingUserParameters(indicatorsResult.energyEfficience, recolte.harvest_Culture)
                Next
                For Each recolte As ItkPluriAnnualRecolte In itk.harvestMultiAnnual_Recolts
                    ' Same formula as the annual loop, applied to the multi-annual frequency,
                    ' productivity and culture PCI fields.
                    energyEfficienceValue += recolte.harvestMultiAnnual_CultureFrequency.getMaxValueAndZero(indicatorsResult.energyEfficience) / 100 * recolte.harvestMultiAnnual_Productivity.getMaxValueAndZero(indicatorsResult.energyEfficience) * recolte.harvestMultiAnnual_Culture.pci.getMaxValueAndZero(indicatorsResult.energyEfficience) / indicatorsResult.energyCost.getResultValue(indicatorsResult.energyEfficience)
                    CheckMobilisingUserParameters(indicatorsResult.energyEfficience, recolte.harvestMultiAnnual_Culture)
                Next
                ' Double division by a zero cost does not throw; it yields Infinity or NaN. This
                ' check turns that into False and leaves resultValue.value unchanged.
                If Double.IsNaN(energyEfficienceValue) OrElse Double.IsInfinity(energyEfficienceValue) Then Return False
                ' The stored value is only updated once the whole sum is known to be finite.
                resultValue.value = energyEfficienceValue
                formulaGeneral = "somme de (Fréquence X Rendement X PCI culture) pour chaque récolte renseignée / coût énergétique"
                Return processOk

            Catch ex As Exception
                processOk = False
            End Try
            Return processOk
        End Function
        ''' <summary>
        ''' Per-harvest snapshot of the productivity and PCI parameter values, built by setEntries.
        ''' </summary>
        <Serializable()> Structure indicatorEnergyEfficienceParameters

            Dim recoltProductivity As parameterValue
            Dim culturePci As parameterValue

        End Structure
    End Class
    ''' <summary>
    ''' IFT indicator. CalculateIndicator fills the per-category fields below, writes each category
    ''' into IndicatorsResult, and sets resultValue to their sum.
    ''' </summary>
    <Serializable()> Public Class IndicatorIft
        Inherits IndicatorResult
        ''' <summary>
        ''' Per-category values shown by GetEntriesTab. CalculateIndicator overwrites them on every
        ''' run, so they reflect the most recent calculation.
        ''' </summary>
        Public iftHerbicideInterculture As New parameterValue("IFT Herbicide (Interculture)", 0, "", False)
        Public iftHerbicideCulture As New parameterValue("IFT Herbicide (Culture Principale)", 0, "", False)
        Public iftInsecticide As New parameterValue("IFT Insecticide", 0, "", False)
        Public iftFongicide As New parameterValue("IFT Fongicide", 0, "", False)
        Public iftOther As New parameterValue("IFT Autres", 0, "", False)
        Public iftTotal As New parameterValue("IFT Total", 0, "", False)
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
            Me.New()
            Me.resultValue.name = resultname
            Me.resultValue.unit = resultUnit
            Me.frenchDescription = frenchDescription
        End Sub
        Public Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)

        End Sub
        ''' <summary>
        ''' (4,2) gives 5 rows × 3 columns. The rows hold interculture herbicide, culture herbicide,
        ''' insecticide, fungicide and other, in that order; iftTotal is not included.
        ''' </summary>
        Public Overrides Function GetEntriesTab() As String(,)

            Dim indicatorCharges(4, 2) As String
            AddInfoparameterValueEntriesToTable(0, indicatorCharges, iftHerbicideInterculture)
            AddInfoparameterValueEntriesToTable(1, indicatorCharges, iftHerbicideCulture)
            AddInfoparameterValueEntriesToTable(2, indicatorCharges, iftInsecticide)
            AddInfoparameterValueEntriesToTable(3, indicatorCharges, iftFongicide)
            AddInfoparameterValueEntriesToTable(4, indicatorCharges, iftOther)

            Return indicatorCharges
        End Function
        ''' <summary>
        ''' Each category follows the same rule. A direct IFT entry above 0 is used as it stands.
        ''' Otherwise, if at least one sowing exists, the value is charges divided by the per-IFT
        ''' cost of the first sowing's culture, provided both are above 0. Otherwise the value is 0.
        ''' </summary>
        Public Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean

            Dim processOk As Boolean = True
            Try
                Dim iftHerbicideInCulture As Double

                iftHerbicideInCulture = 0
                ' A directly entered IFT above 0 takes priority over the charge-based estimate,
                ' and the formula text then shows only that entry's name.
                If itk.cultureProtectionChimical_Herbicides_IFT.getMaxValueAndZero(indicatorsResult.IFTherbicides) > 0 Then
                    iftHerbicideInCulture = itk.cultureProtectionChimical_Herbicides_IFT.getMaxValueAndZero(indicatorsResult.IFTherbicides)
                    indicatorsResult.IFTherbicides.formulaGeneral = itk.cultureProtectionChimical_Herbicides_IFT.name
                ElseIf itk.principalCultureSemis_itksSemisParameters.Count > 0 Then
                    ' And (not AndAlso) evaluates both sides, so both getMaxValueAndZero calls run
                    ' even when the first one is 0.
                    If itk.cultureProtectionChimical_Herbicides_Charges.getMaxValueAndZero(indicatorsResult.IFTherbicides) > 0 And itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostHerbicide.getMaxValueAndZero(indicatorsResult.IFTherbicides) > 0 Then
                        ' For example, herbicide charges of 90 and a per-IFT herbicide cost of 45
                        ' give an in-culture IFT of 2.
                        iftHerbicideInCulture = itk.cultureProtectionChimical_Herbicides_Charges.getMaxValueAndZero(indicatorsResult.IFTherbicides) / itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostHerbicide.getMaxValueAndZero(indicatorsResult.IFTherbicides)
                        CheckMobilisingUserParameters(indicatorsResult.IFTherbicides, itk.principalCultureSemis_itksSemisParameters(0).cultureParameters)
                        indicatorsResult.IFTherbicides.formulaGeneral = itk.cultureProtectionChimical_Herbicides_Charges.name & " / " & itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostHerbicide.name
                    Else
                        iftHerbicideInCulture = 0
                    End If
                Else
                    iftHerbicideInCulture = 0
                End If
                ' The culture herbicide value is stored first. The interculture amount is then
                ' added on top of this same IFTherbicides result.
                iftHerbicideCulture.value = iftHerbicideInCulture
                indicatorsResult.IFTherbicides.setResultValue(iftHerbicideInCulture)
                ' Interculture herbicide follows the same priority as the culture value. A direct
                ' IFT entry wins; otherwise weeding charges are divided by the
                ' intermediate-culture implant cost, when both are above 0.
                If itk.intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.getMaxValueAndZero(indicatorsResult.IFTherbicides) > 0 Then
                    iftHerbicideInterculture.value = itk.intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.getMaxValueAndZero(indicatorsResult.IFTherbicides)
                    ' Math.Max(..., 0) stops a negative stored result from lowering the sum. For
                    ' example, culture 2 plus interculture 0.5 stores 2.5.
                    indicatorsResult.IFTherbicides.setResultValue(Math.Max(indicatorsResult.IFTherbicides.getResultValue(indicatorsResult.IFTherbicides), 0) + itk.intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.getMaxValueAndZero(indicatorsResult.IFTherbicides))
                    indicatorsResult.IFTherbicides.formulaGeneral = indicatorsResult.IFTherbicides.formulaGeneral & " + " & itk.intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.name
                ElseIf itk.intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.getMaxValueAndZero(indicatorsResult.IFTherbicides) > 0 And itk.intermediateCulture_Implant_Parameters.cost.getMaxValueAndZero(indicatorsResult.IFTherbicides) > 0 Then
                    ' The ratio is clamped at 0 here as well, matching how it is added to the
                    ' result on the next line.
                    iftHerbicideInterculture.value = Math.Max(itk.intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.getMaxValueAndZero(indicatorsResult.IFTherbicides) / itk.intermediateCulture_Implant_Parameters.cost.getMaxValueAndZero(indicatorsResult.IFTherbicides), 0)
                    indicatorsResult.IFTherbicides.setResultValue(Math.Max(indicatorsResult.IFTherbicides.getResultValue(indicatorsResult.IFTherbicides), 0) + Math.Max(itk.intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.getMaxValueAndZero(indicatorsResult.IFTherbicides) / itk.intermediateCulture_Implant_Parameters.cost.getMaxValueAndZero(indicatorsResult.IFTherbicides), 0))
                    indicatorsResult.IFTherbicides.formulaGeneral = indicatorsResult.IFTherbicides.formulaGeneral & " + " & itk.intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.name & " / " & itk.intermediateCulture_Implant_Parameters.cost.name
                Else
                    iftHerbicideInterculture.value = 0
                    ' With no interculture data, the culture value stays as it is (clamped at 0),
                    ' and nothing is appended to the formula text.
                    indicatorsResult.IFTherbicides.setResultValue(Math.Max(indicatorsResult.IFTherbicides.resultValue.getMaxValueAndZero(indicatorsResult.IFTherbicides), 0))
                End If
                ' Runs in every interculture branch, including when no interculture herbicide was
                ' found.
                CheckMobilisingUserParameters(indicatorsResult.IFTherbicides, itk.intermediateCulture_Implant_Parameters)
                Dim iftInsecticideInCulture As Double
                iftInsecticideInCulture = 0
                ' Insecticides follow the herbicide culture rule but use iftCostInsecticides, and
                ' they have no interculture part.
                If itk.cultureProtectionChimical_Insecticides_IFT.getMaxValueAndZero(indicatorsResult.IFTinsecticides) > 0 Then
                    iftInsecticideInCulture = itk.cultureProtectionChimical_Insecticides_IFT.getMaxValueAndZero(indicatorsResult.IFTinsecticides)
                    indicatorsResult.IFTinsecticides.formulaGeneral = itk.cultureProtectionChimical_Insecticides_IFT.name
                ElseIf itk.principalCultureSemis_itksSemisParameters.Count > 0 Then
                    If itk.cultureProtectionChimical_Insecticides_Charges.getMaxValueAndZero(indicatorsResult.IFTinsecticides) > 0 And itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostInsecticides.getMaxValueAndZero(indicatorsResult.IFTinsecticides) > 0 Then
                        iftInsecticideInCulture = itk.cultureProtectionChimical_Insecticides_Charges.getMaxValueAndZero(indicatorsResult.IFTinsecticides) / itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostInsecticides.getMaxValueAndZero(indicatorsResult.IFTinsecticides)
                        CheckMobilisingUserParameters(indicatorsResult.IFTinsecticides, itk.principalCultureSemis_itksSemisParameters(0).cultureParameters)
                        indicatorsResult.IFTinsecticides.formulaGeneral = itk.cultureProtectionChimical_Insecticides_Charges.name & " / " & itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostInsecticides.name
                    Else
                        iftInsecticideInCulture = 0
                    End If
                Else
                    iftInsecticideInCulture = 0
                End If
                iftInsecticide.value = iftInsecticideInCulture
                indicatorsResult.IFTinsecticides.setResultValue(iftInsecticideInCulture)

                Dim iftFongicideInCulture As Double
                iftFongicideInCulture = 0
                ' Fungicides follow the same rule, with the first sowing's iftCostFongicides as
                ' the divisor.
                If itk.cultureProtectionChimical_Fungicides_IFT.getMaxValueAndZero(indicatorsResult.IFTfungicides) > 0 Then
                    iftFongicideInCulture = itk.cultureProtectionChimical_Fungicides_IFT.getMaxValueAndZero(indicatorsResult.IFTfungicides)
                    indicatorsResult.IFTfungicides.formulaGeneral = itk.cultureProtectionChimical_Fungicides_IFT.name
                ElseIf itk.principalCultureSemis_itksSemisParameters.Count > 0 Then
                    If itk.cultureProtectionChimical_Fungicides_Charges.getMaxValueAndZero(indicatorsResult.IFTfungicides) > 0 And itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostFongicides.getMaxValueAndZero(indicatorsResult.IFTfungicides) > 0 Then
                        iftFongicideInCulture = itk.cultureProtectionChimical_Fungicides_Charges.getMaxValueAndZero(indicatorsResult.IFTfungicides) / itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostFongicides.getMaxValueAndZero(indicatorsResult.IFTfungicides)
                        CheckMobilisingUserParameters(indicatorsResult.IFTfungicides, itk.principalCultureSemis_itksSemisParameters(0).cultureParameters)
                        indicatorsResult.IFTfungicides.formulaGeneral = itk.cultureProtectionChimical_Fungicides_Charges.name & " / " & itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostFongicides.name
                    Else
                        iftFongicideInCulture = 0
                    End If
                Else
                    iftFongicideInCulture = 0
                End If
                iftFongicide.value = iftFongicideInCulture
                indicatorsResult.IFTfungicides.setResultValue(iftFongicideInCulture)

                Dim iftOtherInCulture As Double
                iftOtherInCulture = 0
                ' The other-products category follows the same rule, dividing by iftCostOthers.
                If itk.cultureProtectionChimical_Others_IFT.getMaxValueAndZero(indicatorsResult.IFTothers) > 0 Then
                    iftOtherInCulture = itk.cultureProtectionChimical_Others_IFT.getMaxValueAndZero(indicatorsResult.IFTothers)
                    indicatorsResult.IFTothers.formulaGeneral = itk.cultureProtectionChimical_Others_IFT.name
                ElseIf itk.principalCultureSemis_itksSemisParameters.Count > 0 Then
                    If itk.cultureProtectionChimical_Others_Charges.getMaxValueAndZero(indicatorsResult.IFTothers) > 0 And itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostOthers.getMaxValueAndZero(indicatorsResult.IFTothers) > 0 Then
                        iftOtherInCulture = itk.cultureProtectionChimical_Others_Charges.getMaxValueAndZero(indicatorsResult.IFTothers) / itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostOthers.getMaxValueAndZero(indicatorsResult.IFTothers)
                        CheckMobilisingUserParameters(indicatorsResult.IFTothers, itk.principalCultureSemis_itksSemisParameters(0).cultureParameters)
                        indicatorsResult.IFTothers.formulaGeneral = itk.cultureProtectionChimical_Others_Charges.name & " / " & itk.principalCultureSemis_itksSemisParameters(0).cultureParameters.iftCostOthers.name
                    Else
                        iftOtherInCulture = 0
                    End If
                Else
                    iftOtherInCulture = 0
                End If
                iftOther.value = iftOtherInCulture
                indicatorsResult.IFTothers.setResultValue(iftOtherInCulture)
                ' The total reads back the four category results written above, so it depends on
                ' them being set first. For example, herbicides 2.5 + insecticides 1 + fungicides
                ' 2 + others 0 = 5.5.
                resultValue.value = indicatorsResult.IFTherbicides.getResultValue(indicatorsResult.IFTtotal) + indicatorsResult.IFTinsecticides.getResultValue(indicatorsResult.IFTtotal) + indicatorsResult.IFTfungicides.getResultValue(indicatorsResult.IFTtotal) + indicatorsResult.IFTothers.getResultValue(indicatorsResult.IFTtotal)
                ' The formula text lists the names of the four summed categories, joined by " + ".
                formulaGeneral = indicatorsResult.IFTherbicides.getName & " + " & indicatorsResult.IFTinsecticides.getName & " + " & indicatorsResult.IFTfungicides.getName & " + " & indicatorsResult.IFTothers.getName
                ' Mirrors the total into iftTotal so it matches resultValue.
                iftTotal.value = resultValue.value
            Catch ex As Exception
                ' Any exception leaves the categories reached so far already written into
                ' IndicatorsResult, while later ones keep their previous values.
                processOk = False
            End Try
            Return processOk

        End Function

    End Class
    ''' <summary>
    ''' Operational-charge indicator. It adds no calculation of its own and only sets out the charge
    ''' entries it inherits from IndicatorCharges.
    ''' </summary>
    <Serializable()> Public Class IndicatorOperationnalCharge
        Inherits IndicatorCharges

        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
            Me.New()
            Me.resultValue.name = resultname
            Me.resultValue.unit = resultUnit
            Me.frenchDescription = frenchDescription
        End Sub
        Public Overrides Function GetEntriesTab() As String(,)

            ' (6,2) gives 7 rows × 3 columns, one row for each inherited entry, in the order
            ' herbicides, insecticides, fungicides, other, biological, engrais, semences.
            Dim indicatorCharges(6, 2) As String
            AddInfoparameterValueEntriesToTable(0, indicatorCharges, phytoHerbicidesEntries)
            AddInfoparameterValueEntriesToTable(1, indicatorCharges, phytoInsecticidesEntries)
            AddInfoparameterValueEntriesToTable(2, indicatorCharges, phytoFongicidesEntries)
            AddInfoparameterValueEntriesToTable(3, indicatorCharges, phytoOtherEntries)
            AddInfoparameterValueEntriesToTable(4, indicatorCharges, biologicalEntries)
            AddInfoparameterValueEntriesToTable(5, indicatorCharges, engraisEntries)
            AddInfoparameterValueEntriesToTable(6, indicatorCharges, semencesEntries)

            Return indicatorCharges
        End Function

    End Class
End Namespace
