' Computes an energy-cost indicator in GJ/ha as the sum of twenty-two per-operation components.
' CalculateIndicator reads operation counts, percentage frequencies and quantities from the itk.
' It multiplies each by a per-operation or per-fertilizer energy coefficient looked up through
' currentAlsarenCalcul, stores the product in the matching parameterValue field, then adds all
' fields into resultValue and builds a readable formula from their names. GetEntriesTab exposes
' the same twenty-two fields as a string table in a fixed row order. Several fields are written
' only when their condition holds, so a component whose operation is absent keeps its earlier
' value, which is zero on a new instance.
Namespace Data

    <Serializable()> _
    Public Class IndicatorEnergyCost
        Inherits IndicatorResult

        ''' <summary>
        ''' Each component field starts at 0 with unit GJ/ha and is both a row of GetEntriesTab and
        ''' a term of the total in CalculateIndicator, so a new component must be added in all three
        ''' places.
        ''' </summary>
        Public NRJ_Labour As New parameterValue("Nrj Labour", "GJ/ha", 0, True)
        Public NRJ_TravauxSuperficiels As New parameterValue("Nrj Travaux superficiels", "GJ/ha", 0, True)
        Public NRJ_Décompactage As New parameterValue("Nrj Décompactage", "GJ/ha", 0, True)
        Public NRJ_Rouleau As New parameterValue("Nrj Rouleau", "GJ/ha", 0, True)
        Public NRJ_SemisCultureIntermediaire As New parameterValue("Nrj Semis Culture Intermédiaire", "GJ/ha", 0, True)
        Public NRJ_SemisCulturePrincipale As New parameterValue("Nrj Semis Cultures", "GJ/ha", 0, True)
        Public NRJ_Pulverisation As New parameterValue("Nrj Pulvérisation", "GJ/ha", 0, True)
        Public NRJ_Bineuse As New parameterValue("Nrj Bineuse", "GJ/ha", 0, True)
        Public NRJ_HerseEtrille As New parameterValue("Nrj Herse Etrille", "GJ/ha", 0, True)
        Public NRJ_HoueRotative As New parameterValue("Nrj Houe Rotative", "GJ/ha", 0, True)
        ''' <summary>
        ''' The P and K harvest components charge the energy of the phosphate and potash fertilizer
        ''' that would replace the nutrients exported by the harvested crop, not machinery energy.
        ''' </summary>
        Public NRJ_RecolteCulturePrincipaleP As New parameterValue("Nrj Recoltes Cultures P", "GJ/ha", 0, True)
        Public NRJ_RecolteCulturePrincipaleK As New parameterValue("Nrj Recoltes cultures K", "GJ/ha", 0, True)
        Public NRJ_FertilisationEngrais As New parameterValue("Nrj Fertilisation Engrais", "GJ/ha", 0, True)
        Public NRJ_FertilisationMinerale As New parameterValue("Nrj Fertilisation Minérale", "GJ/ha", 0, True)
        Public NRJ_FertilisationFumier As New parameterValue("Nrj Fertilisation Fumier", "GJ/ha", 0, True)
        Public NRJ_FertilisationLisier As New parameterValue("Nrj Fertilisation Lisier", "GJ/ha", 0, True)
        ''' <summary>
        ''' Machinery energy for the annual harvests, kept apart from the nutrient-export terms in
        ''' NRJ_RecolteCulturePrincipaleP and NRJ_RecolteCulturePrincipaleK.
        ''' </summary>
        Public NRJ_RecolteCulture As New parameterValue("Nrj Récoltes Cultures", "GJ/ha", 0, True)
        Public NRJ_BroyagePaillesChaumes As New parameterValue("Nrj Broyage Pailles Chaumes", "GJ/ha", 0, True)
        Public NRJ_RecolteFoin As New parameterValue("Nrj Récoltes Foin", "GJ/ha", 0, True)
        Public NRJ_RecolteEnsilage As New parameterValue("Nrj Récoltes Ensilage", "GJ/ha", 0, True)
        Public NRJ_FaucheEntretien As New parameterValue("Nrj Récoltes Fauche Entretien", "GJ/ha", 0, True)
        Public NRJ_Irrigation As New parameterValue("Nrj Irrigation", "GJ/ha", 0, True)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Me.New runs first so the base class is initialised before resultValue's name and unit
        ''' and the French description are set.
        ''' </summary>
        Public Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
            Me.New()
            Me.resultValue.name = resultname
            Me.resultValue.unit = resultUnit
            Me.frenchDescription = frenchDescription
        End Sub

        Public Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)
        End Sub

        ''' <summary>
        ''' Fills one row per component in the same order as the field declarations; the row index
        ''' passed to AddInfoparameterValueEntriesToTable is the only link between a field and its
        ''' position in the table.
        ''' </summary>
        Public Overrides Function GetEntriesTab() As String(,)
            ' VB array bounds are upper indexes, so (21, 2) gives 22 rows by 3 columns; adding a
            ' component means raising 21 as well as adding a row call.
            Dim localEntriesTab(21, 2) As String
            Me.AddInfoparameterValueEntriesToTable(0, localEntriesTab, Me.NRJ_Labour)
            Me.AddInfoparameterValueEntriesToTable(1, localEntriesTab, Me.NRJ_TravauxSuperficiels)
            Me.AddInfoparameterValueEntriesToTable(2, localEntriesTab, Me.NRJ_Décompactage)
            Me.AddInfoparameterValueEntriesToTable(3, localEntriesTab, Me.NRJ_Rouleau)
            Me.AddInfoparameterValueEntriesToTable(4, localEntriesTab, Me.NRJ_SemisCultureIntermediaire)
            Me.AddInfoparameterValueEntriesToTable(5, localEntriesTab, Me.NRJ_SemisCulturePrincipale)
            Me.AddInfoparameterValueEntriesToTable(6, localEntriesTab, Me.NRJ_Pulverisation)
            Me.AddInfoparameterValueEntriesToTable(7, localEntriesTab, Me.NRJ_Bineuse)
            Me.AddInfoparameterValueEntriesToTable(8, localEntriesTab, Me.NRJ_HerseEtrille)
            Me.AddInfoparameterValueEntriesToTable(9, localEntriesTab, Me.NRJ_HoueRotative)
            Me.AddInfoparameterValueEntriesToTable(10, localEntriesTab, Me.NRJ_RecolteCulturePrincipaleP)
            Me.AddInfoparameterValueEntriesToTable(11, localEntriesTab, Me.NRJ_RecolteCulturePrincipaleK)
            Me.AddInfoparameterValueEntriesToTable(12, localEntriesTab, Me.NRJ_FertilisationEngrais)
            Me.AddInfoparameterValueEntriesToTable(13, localEntriesTab, Me.NRJ_FertilisationMinerale)
            Me.AddInfoparameterValueEntriesToTable(14, localEntriesTab, Me.NRJ_FertilisationFumier)
            Me.AddInfoparameterValueEntriesToTable(15, localEntriesTab, Me.NRJ_FertilisationLisier)
            Me.AddInfoparameterValueEntriesToTable(16, localEntriesTab, Me.NRJ_RecolteCulture)
            Me.AddInfoparameterValueEntriesToTable(17, localEntriesTab, Me.NRJ_BroyagePaillesChaumes)
            Me.AddInfoparameterValueEntriesToTable(18, localEntriesTab, Me.NRJ_RecolteFoin)
            Me.AddInfoparameterValueEntriesToTable(19, localEntriesTab, Me.NRJ_RecolteEnsilage)
            Me.AddInfoparameterValueEntriesToTable(20, localEntriesTab, Me.NRJ_FaucheEntretien)
            Me.AddInfoparameterValueEntriesToTable(21, localEntriesTab, Me.NRJ_Irrigation)
            Return localEntriesTab
        End Function

        ''' <summary>
        ''' The components are filled in the order soil work, sowing, crop protection, harvest
        ''' nutrient export, fertilisation, harvest machinery and forage, straw grinding and
        ''' irrigation, and only then summed. The total must come last because it reads the fields
        ''' just written.
        ''' </summary>
        Public Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean
            ' Stays True unless an exception escapes one of the steps below.
            Dim allIsOk As Boolean = True
            Try
                'travail du sol
                If itk.intermediateCulture_SemisPreparation_SoilWork_Rolling.value.booleanValue Then
                    ' Frequency is a percentage of the rotation, so it is divided by 100 before
                    ' scaling the per-pass energy: 50 % rolling at 0.2 GJ/ha per pass gives 0.5 ×
                    ' 0.2 = 0.1 GJ/ha.
                    Me.NRJ_Rouleau.value = (itk.intermediateCulture_SemisPreparation_SoilWork_RollingFrequency.getMaxValueAndZero(indicatorsResult.energyCost)) / 100 * Me.getParamterNRJValue(currentAlsarenCalcul, "Rouleau", indicatorsResult.energyCost)
                End If
                ' Tillage and unpacking follow the same frequency-percentage rule as rolling; when
                ' the flag is off the field is left untouched rather than reset to zero.
                If itk.intermediateCulture_SemisPreparation_SoilWork_Tillage.value.booleanValue Then
                    Me.NRJ_Labour.value = (itk.intermediateCulture_SemisPreparation_SoilWork_TillageFrequency.getMaxValueAndZero(indicatorsResult.energyCost) / 100) * Me.getParamterNRJValue(currentAlsarenCalcul, "Labour", indicatorsResult.energyCost)
                End If
                ' Superficial work is counted in passes, not as a percentage, so the pass number
                ' multiplies the per-pass energy directly: 2 passes at 0.3 GJ/ha give 0.6 GJ/ha.
                If itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.value > 0 Then
                    Me.NRJ_TravauxSuperficiels.value = (itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.getMaxValueAndZero(indicatorsResult.energyCost)) * Me.getParamterNRJValue(currentAlsarenCalcul, "Travail superficiel sans labour", indicatorsResult.energyCost)
                End If
                If itk.intermediateCulture_SemisPreparation_SoilWork_Unpacking.value.booleanValue Then
                    Me.NRJ_Décompactage.value = (itk.intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency.getMaxValueAndZero(indicatorsResult.energyCost) / 100) * Me.getParamterNRJValue(currentAlsarenCalcul, "Décompactage", indicatorsResult.energyCost)
                End If

                ' Material named "sans objet" or left empty counts as no sowing machine, so the
                ' intermediate-culture sowing energy is skipped. Here the energy comes from the
                ' material's own cost rather than a named operation parameter.
                If itk.intermediateCulture_Implant_Material.workName <> "sans objet" And itk.intermediateCulture_Implant_Material.workName <> "" Then
                    Me.NRJ_SemisCultureIntermediaire.value = ((itk.intermediateCulture_Implant_Material.GetMaxNRJCostValueAndZero(indicatorsResult.energyCost) * itk.intermediateCulture_Implant_ParametersFrequency.getMaxValueAndZero(indicatorsResult.energyCost)) / 100)
                End If
                ' Accumulator for every principal-culture sowing parameter set. Each set
                ' contributes its material energy weighted by its frequency, so two sets at 60 %
                ' and 40 % with 0.5 and 0.4 GJ/ha give 0.3 + 0.16 = 0.46 GJ/ha.
                Dim NRJ_SemisCulturePrincipale_ As Double = 0
                For Each itkSemisParam As ItkSemisParameters In itk.principalCultureSemis_itksSemisParameters
                    If itkSemisParam.principalCultureSemis_Material.workName <> "sans objet" And itkSemisParam.principalCultureSemis_Material.workName <> "" Then
                        NRJ_SemisCulturePrincipale_ += (itkSemisParam.principalCultureSemis_CultureFrequency.getMaxValueAndZero(indicatorsResult.energyCost)) / 100.0 * (itkSemisParam.principalCultureSemis_Material.GetMaxNRJCostValueAndZero(indicatorsResult.energyCost))
                    End If
                Next

                ' Assigned unconditionally, so with no sowing sets, or only "sans objet" material,
                ' this component becomes 0.
                Me.NRJ_SemisCulturePrincipale.value = NRJ_SemisCulturePrincipale_

                ' Total spraying passes: the intermediate-culture chemical weeding passes plus
                ' herbicide, insecticide, fungicide and other passes all share the single
                ' "Pulvérisation" coefficient.
                Dim NRJ_ProtectionChimique_Passages_Int As Double
                NRJ_ProtectionChimique_Passages_Int = (itk.intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.getMaxValueAndZero(indicatorsResult.energyCost) +
                                                            itk.cultureProtectionChimical_Herbicides_PassageNumber.getMaxValueAndZero(indicatorsResult.energyCost) +
                                                            itk.cultureProtectionChimical_Insecticides_PassageNumber.getMaxValueAndZero(indicatorsResult.energyCost) +
                                                            itk.cultureProtectionChimical_Fungicides_PassageNumber.getMaxValueAndZero(indicatorsResult.energyCost) +
                                                            itk.cultureProtectionChimical_Others_PassageNumber.getMaxValueAndZero(indicatorsResult.energyCost))
                ' The one biological protection value matched here is applied by spraying, so its
                ' frequency percentage adds fractional passes: 50 % adds 0.5 pass to the total.
                If itk.cultureProtectionBiologicial.value = "Contans" Then NRJ_ProtectionChimique_Passages_Int += itk.cultureProtectionBiologicialFrequency.getMaxValueAndZero(indicatorsResult.energyCost) / 100
                Me.NRJ_Pulverisation.value = NRJ_ProtectionChimique_Passages_Int * Me.getParamterNRJValue(currentAlsarenCalcul, "Pulvérisation", indicatorsResult.energyCost)
                ' Each mechanical weeding tool is charged per pass with its own coefficient, and
                ' only when its pass number is positive.
                If itk.cultureProtectionMecanical_Bineuse_PassageNumber.value > 0 Then Me.NRJ_Bineuse.value = (itk.cultureProtectionMecanical_Bineuse_PassageNumber.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Bineuse", indicatorsResult.energyCost))
                If itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.value > 0 Then Me.NRJ_HerseEtrille.value = (itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Herse", indicatorsResult.energyCost))
                If itk.cultureProtectionMecanical_HoueRotative_PassageNumber.value > 0 Then Me.NRJ_HoueRotative.value = (itk.cultureProtectionMecanical_HoueRotative_PassageNumber.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Houe rotative", indicatorsResult.energyCost))

                'Récolte de la culture principale
                Dim NRJ_Récolte_phosphat_int As Double = 0
                ' P and K export energy is summed over both annual harvests and multi-annual
                ' harvests below. For one harvest, 100 % frequency, productivity 8, export
                ' coefficient 0.7 and a fertilizer cost of 15 give 1 × 8 × 0.7 × 15 = 84.
                Dim NRJ_Récolte_potass_int As Double = 0
                For Each itkRecolteP As ItkRecolteParameters In itk.harvest_Recolts
                    ' The reference fertilizer is looked up by its exact name on every iteration,
                    ' so these strings must match the fertilizer parameter names character for
                    ' character.
                    NRJ_Récolte_phosphat_int += (itkRecolteP.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.energyCost) / 100 * itkRecolteP.harvest_Productivity.getMaxValueAndZero(indicatorsResult.energyCost)) * itkRecolteP.harvest_Culture.exportCoefficientP.getMaxValueAndZero(indicatorsResult.energyCost) * currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais P – référence superphosphate").getNRJcostValue()
                    NRJ_Récolte_potass_int += (itkRecolteP.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.energyCost) / 100 * itkRecolteP.harvest_Productivity.getMaxValueAndZero(indicatorsResult.energyCost)) * itkRecolteP.harvest_Culture.exportCoefficientK.getMaxValueAndZero(indicatorsResult.energyCost) * currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais K – référence chlorure de potasse").getNRJcostValue()
                Next
                ' Multi-annual harvests use their own frequency, productivity and culture fields
                ' but feed the same two accumulators as annual harvests.
                For Each itkRecolteP As ItkPluriAnnualRecolte In itk.harvestMultiAnnual_Recolts
                    NRJ_Récolte_phosphat_int += (itkRecolteP.harvestMultiAnnual_CultureFrequency.getMaxValueAndZero(indicatorsResult.energyCost) / 100 * itkRecolteP.harvestMultiAnnual_Productivity.getMaxValueAndZero(indicatorsResult.energyCost)) * itkRecolteP.harvestMultiAnnual_Culture.exportCoefficientP.getMaxValueAndZero(indicatorsResult.energyCost) * currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais P – référence superphosphate").getNRJcostValue()
                    NRJ_Récolte_potass_int += (itkRecolteP.harvestMultiAnnual_CultureFrequency.getMaxValueAndZero(indicatorsResult.energyCost) / 100 * itkRecolteP.harvestMultiAnnual_Productivity.getMaxValueAndZero(indicatorsResult.energyCost)) * itkRecolteP.harvestMultiAnnual_Culture.exportCoefficientK.getMaxValueAndZero(indicatorsResult.energyCost) * currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais K – référence chlorure de potasse").getNRJcostValue()
                Next
                ' Both nutrient components are overwritten each run, becoming 0 when there are no
                ' harvests.
                Me.NRJ_RecolteCulturePrincipaleP.value = NRJ_Récolte_phosphat_int
                Me.NRJ_RecolteCulturePrincipaleK.value = NRJ_Récolte_potass_int

                'fertilisation
                If itk.fertilizerMineral_QuantityNitrogenImput.value > 0 Then Me.NRJ_FertilisationEngrais.value = itk.fertilizerMineral_QuantityNitrogenImput.getMaxValueAndZero(indicatorsResult.energyCost) * currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais N – référence ammonitrate").getNRJcostValue()

                ' Spreading passes for mineral fertilizer, manure and slurry are charged
                ' separately from the fertilizer itself, each with its own per-pass coefficient.
                If itk.fertilizerMineral_ImputNumber.value > 0 Then Me.NRJ_FertilisationMinerale.value = itk.fertilizerMineral_ImputNumber.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Epandage engrais minéral", indicatorsResult.energyCost)

                If itk.fertilizerOrganical_ImputNumberFumier.value > 0 Then Me.NRJ_FertilisationFumier.value = itk.fertilizerOrganical_ImputNumberFumier.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Epandage fumier", indicatorsResult.energyCost)

                If itk.fertilizerOrganical_ImputNumberLisier.value > 0 Then Me.NRJ_FertilisationLisier.value = itk.fertilizerOrganical_ImputNumberLisier.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Epandage lisier", indicatorsResult.energyCost)

                ' Harvest machinery energy sums each annual harvest's material cost weighted by
                ' its frequency percentage. Harvests with "sans objet" or empty material add
                ' nothing.
                Dim NRJ_Récolte_primar_int As Double = 0
                For Each itkRecolte As ItkRecolteParameters In itk.harvest_Recolts
                    If (itkRecolte.harvest_Material.workName <> "sans objet") And (itkRecolte.harvest_Material.workName <> "") Then NRJ_Récolte_primar_int += (itkRecolte.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.energyCost) / 100 * itkRecolte.harvest_Material.GetMaxNRJCostValueAndZero(indicatorsResult.energyCost))
                Next
                Me.NRJ_RecolteCulture.value = NRJ_Récolte_primar_int

                ' The mowing, hay and silage components are written unconditionally, so a zero
                ' count yields zero rather than keeping an older value.
                Me.NRJ_FaucheEntretien.value = itk.harvestMultiAnnual_MowingNumber.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Fauche/entretien", indicatorsResult.energyCost)
                Me.NRJ_RecolteFoin.value = itk.harvestMultiAnnual_HayNumber.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Récolte 'foin'", indicatorsResult.energyCost)
                Me.NRJ_RecolteEnsilage.value = itk.harvestMultiAnnual_SilageNumber.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Récolte 'ensilage'", indicatorsResult.energyCost)
                ' Straw and stubble grinding follows the frequency-percentage rule, applied only
                ' when the grinding flag is set.
                If itk.intermediateCulture_PostHarvest_GrindingStraw.value.booleanValue Then Me.NRJ_BroyagePaillesChaumes.value = (itk.intermediateCulture_PostHarvest_GrindingStrawFrequency.getMaxValueAndZero(indicatorsResult.energyCost) / 100 * Me.getParamterNRJValue(currentAlsarenCalcul, "Broyage", indicatorsResult.energyCost))

                ' A water quantity of exactly -1 skips the irrigation term, leaving the field at
                ' its previous value; any other value is multiplied by the per-unit irrigation
                ' energy.
                If itk.irrigation_WaterQuantity.value <> -1 Then Me.NRJ_Irrigation.value = itk.irrigation_WaterQuantity.getMaxValueAndZero(indicatorsResult.energyCost) * Me.getParamterNRJValue(currentAlsarenCalcul, "Irrigation", indicatorsResult.energyCost)

                ' The indicator is the plain sum of all twenty-two components, each read back
                ' through getMaxValueAndZero rather than from value directly.
                Me.resultValue.value = Me.NRJ_Labour.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_TravauxSuperficiels.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_Décompactage.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_Rouleau.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_SemisCultureIntermediaire.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_SemisCulturePrincipale.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_Pulverisation.getMaxValueAndZero(Me) + Me.NRJ_Bineuse.getMaxValueAndZero(Me) + Me.NRJ_HerseEtrille.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_HoueRotative.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_RecolteCulturePrincipaleP.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_RecolteCulturePrincipaleK.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_FertilisationEngrais.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_FertilisationMinerale.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_FertilisationFumier.getMaxValueAndZero(Me) + Me.NRJ_FertilisationLisier.getMaxValueAndZero(Me) + Me.NRJ_RecolteCulture.getMaxValueAndZero(Me) + Me.NRJ_BroyagePaillesChaumes.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_RecolteFoin.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_RecolteEnsilage.getMaxValueAndZero(Me) + Me.NRJ_FaucheEntretien.getMaxValueAndZero(indicatorsResult.energyCost) + Me.NRJ_Irrigation.getMaxValueAndZero(indicatorsResult.energyCost)
                ' The formula lists the component names in the same order as the sum; & and + both
                ' concatenate strings here.
                Me.formulaGeneral = Me.NRJ_Labour.name & " + " + Me.NRJ_TravauxSuperficiels.name & " + " + Me.NRJ_Décompactage.name & " + " + Me.NRJ_Rouleau.name & " + " + Me.NRJ_SemisCultureIntermediaire.name & " + " + Me.NRJ_SemisCulturePrincipale.name & " + " + Me.NRJ_Pulverisation.name & " + " + Me.NRJ_Bineuse.name & " + " + Me.NRJ_HerseEtrille.name & " + " + Me.NRJ_HoueRotative.name & " + " + Me.NRJ_RecolteCulturePrincipaleP.name & " + " + Me.NRJ_RecolteCulturePrincipaleK.name & " + " + Me.NRJ_FertilisationEngrais.name & " + " + Me.NRJ_FertilisationMinerale.name & " + " + Me.NRJ_FertilisationFumier.name & " + " + Me.NRJ_FertilisationLisier.name & " + " + Me.NRJ_RecolteCulture.name & " + " + Me.NRJ_BroyagePaillesChaumes.name & " + " + Me.NRJ_RecolteFoin.name & " + " + Me.NRJ_RecolteEnsilage.name & " + " + Me.NRJ_FaucheEntretien.name & " + " + Me.NRJ_Irrigation.name
            Catch ex As Exception
                ' Any failure makes the method report False, but components assigned before the
                ' failing step keep their new values and resultValue may not be updated.
                allIsOk = False
            End Try
            ' Callers learn of a failure only through this flag, since the exception itself is
            ' swallowed.
            Return allIsOk
        End Function

    End Class

End Namespace
