' Computes per-hectare cost indicators for a cropping plan: mechanisation-and-labour costs (the
' CMMO fields) and operational input costs for crop protection, fertilisers, seeds and biological
' control. CalculateIndicator runs CalculCharges, CalculChargesOperationnelles and
' CalculChargesMMO in that order. CalculCharges fills the detailed CMMO fields from the Itk and
' the AlsarenCalcul parameter tables, then rolls them into seven group sums. CalculChargesMMO
' totals those sums into indicatorsResult.chargeMecanicalAndLabor, so it must run after
' CalculCharges. CalculChargesOperationnelles writes results straight into several
' IndicatorsResult members and mirrors them into this object's entry fields, while GetEntriesTab
' exposes the seven group sums as a table.
Imports System.Xml.XPath

Namespace Data
''' <summary>
''' Marked serializable so instances can go through .NET runtime serialization; for that to succeed,
''' every field type, here parameterValue, must itself be serializable.
''' </summary>
<Serializable()>
Public Class IndicatorCharges
    Inherits IndicatorResult


    ''' <summary>
    ''' Copies of the operational-charge results, one per input category;
    ''' CalculChargesOperationnelles sets each from the matching indicatorsResult member after that
    ''' member's result has been set.
    ''' </summary>
    Public phytoHerbicidesEntries As parameterValue
    Public phytoInsecticidesEntries As parameterValue
    Public phytoFongicidesEntries As parameterValue
    Public phytoOtherEntries As parameterValue
    Public biologicalEntries As parameterValue
    Public engraisEntries As parameterValue
    Public semencesEntries As parameterValue

    ''' <summary>
    ''' Detailed mechanisation-and-labour costs per operation, filled by CalculCharges. Many are
    ''' assigned only when their Itk flag or passage count says the operation happens; otherwise
    ''' they keep whatever value they already held, which is zero after construction.
    ''' </summary>
    Public CMMO_Labour As parameterValue
    Public CMMO_TravauxSuperficiels As parameterValue
    Public CMMO_Décompactage As parameterValue
    Public CMMO_Rouleau As parameterValue
    Public CMMO_SemisCultureIntermediaire As parameterValue
    Public CMMO_SemisCulturePrincipale As parameterValue
    Public CMMO_Pulverisation As parameterValue
    Public CMMO_Bineuse As parameterValue
    Public CMMO_HerseEtrille As parameterValue
    Public CMMO_HoueRotative As parameterValue
    Public CMMO_FertilisationMinerale As parameterValue
    Public CMMO_FertilisationFumier As parameterValue
    Public CMMO_FertilisationLisier As parameterValue
    Public CMMO_RecolteCulture As parameterValue
    Public CMMO_BroyagePaillesChaumes As parameterValue
    Public CMMO_RecolteFoin As parameterValue
    Public CMMO_RecolteEnsilage As parameterValue
    Public CMMO_FaucheEntretien As parameterValue
    Public CMMO_Irrigation As parameterValue



    ''' <summary>
    ''' Group sums of the detailed CMMO fields above, built at the end of CalculCharges;
    ''' CalculChargesMMO adds these seven and GetEntriesTab lists them, so both depend on
    ''' CalculCharges having run.
    ''' </summary>
    Public cmmoSoilWork As parameterValue
    Public cmmoSemis As parameterValue
    Public cmmoPulverisation As parameterValue
    Public cmmoMecanicalWork As parameterValue
    Public cmmoFertilization As parameterValue
    Public cmmoRecolt As parameterValue
    Public cmmoIrrigation As parameterValue

    ''' <summary>
    ''' The two halves of the herbicide charge, main-crop protection and intercrop seedbed weeding;
    ''' CalculChargesOperationnelles sets both, adds them into
    ''' indicatorsResult.chargePhytoHerbicides and builds that result's formula text from their
    ''' names.
    ''' </summary>
    Public chargeHerbicidesProtectionCulture As parameterValue
    Public chargeHerbicidesPreparationSemisInterculture As parameterValue

    ''' <summary>
    ''' Creates every parameterValue with its display label and a starting value of 0.0, so the sums
    ''' in CalculCharges and CalculChargesMMO read zero for operations that are never assigned.
    ''' </summary>
    Public Sub New()
        Me.phytoHerbicidesEntries = New parameterValue("charges phyto herbicides", 0.0, "€/ha", True)
        Me.phytoInsecticidesEntries = New parameterValue("charges phyto insecticides", 0.0, "€/ha", True)
        Me.phytoFongicidesEntries = New parameterValue("charges phyto fongicides", 0.0, "€/ha", True)
        Me.phytoOtherEntries = New parameterValue("charges phyto autres", 0.0, "€/ha", True)
        Me.biologicalEntries = New parameterValue("charges lutte biologique", 0.0, "€/ha", True)
        Me.engraisEntries = New parameterValue("charges engrais", 0.0, "€/ha", True)
        Me.semencesEntries = New parameterValue("charges semences", 0.0, "€/ha", True)

        Me.CMMO_Labour = New parameterValue("CMMO Labour", 0.0, "€/ha", True)
        Me.CMMO_TravauxSuperficiels = New parameterValue("CMMO Travaux superficiels", 0.0, "€/ha", True)
        Me.CMMO_Décompactage = New parameterValue("CMMO Décompactage", 0.0, "€/ha", True)
        Me.CMMO_Rouleau = New parameterValue("CMMO Rouleau", 0.0, "€/ha", True)
        Me.CMMO_SemisCultureIntermediaire = New parameterValue("CMMO Semis Culture Intermédiaire", 0.0, "€/ha", True)
        Me.CMMO_SemisCulturePrincipale = New parameterValue("CMMO Semis Cultures", 0.0, "€/ha", True)
        Me.CMMO_Pulverisation = New parameterValue("CMMO Pulvérisation", 0.0, "€/ha", True)
        Me.CMMO_Bineuse = New parameterValue("CMMO Bineuse", 0.0, "€/ha", True)
        Me.CMMO_HerseEtrille = New parameterValue("CMMO Herse Etrille", 0.0, "€/ha", True)
        Me.CMMO_HoueRotative = New parameterValue("CMMO Houe Rotative", 0.0, "€/ha", True)
        Me.CMMO_FertilisationMinerale = New parameterValue("CMMO Epandage engrais", 0.0, "€/ha", True)
        Me.CMMO_FertilisationFumier = New parameterValue("CMMO Fertilisation Fumier", 0.0, "€/ha", True)
        Me.CMMO_FertilisationLisier = New parameterValue("CMMO Fertilisation Lisier", 0.0, "€/ha", True)
        Me.CMMO_RecolteCulture = New parameterValue("CMMO Récoltes Cultures", 0.0, "€/ha", True)
        Me.CMMO_BroyagePaillesChaumes = New parameterValue("CMMO Broyage Pailles Chaumes", 0.0, "€/ha", True)
        Me.CMMO_RecolteFoin = New parameterValue("CMMO Récoltes Foin", 0.0, "€/ha", True)
        Me.CMMO_RecolteEnsilage = New parameterValue("CMMO Récoltes Ensilage", 0.0, "€/ha", True)
        Me.CMMO_FaucheEntretien = New parameterValue("CMMO Récoltes Fauche Entretien", 0.0, "€/ha", True)
        Me.CMMO_Irrigation = New parameterValue("CMMO Irrigation", 0.0, "€/ha", True)

        ' Group sums and the herbicide split below are created with an empty unit string, unlike
        ' the detailed entries above, which carry €/ha.
        Me.cmmoSoilWork = New parameterValue("CMMO Travail du sol", 0.0, "", True)
        Me.cmmoSemis = New parameterValue("CMMO Semis", 0.0, "", True)
        Me.cmmoPulverisation = New parameterValue("CMMO Pulvérisation", 0.0, "", True)
        Me.cmmoMecanicalWork = New parameterValue("CMMO Travaux Mécaniques", 0.0, "", True)
        Me.cmmoFertilization = New parameterValue("CMMO Fertilisation", 0.0, "", True)
        Me.cmmoRecolt = New parameterValue("CMMO Récoltes", 0.0, "", True)
        Me.cmmoIrrigation = New parameterValue("CMMO Irrigation", 0.0, "", True)

        Me.chargeHerbicidesProtectionCulture = New parameterValue("Charges Phyto Herbicides : Culture Principale", 0.0, "", True)
        Me.chargeHerbicidesPreparationSemisInterculture = New parameterValue("Charges Phyto Herbicides : Interculture", 0.0, "", True)


    End Sub

    ''' <summary>
    ''' Builds a named indicator. The parameterless constructor runs first so that all CMMO and
    ''' charge fields exist; the inherited resultValue then gets the given name and unit.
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
    ''' Returns a 7×3 string table (VB upper bounds 6 and 2 give indexes 0–6 and 0–2), one row per
    ''' CMMO group sum in a fixed order: soil work, sowing, spraying, mechanical work,
    ''' fertilisation, harvests, irrigation. The first argument picks the row. The detailed CMMO
    ''' fields and the phyto entries are not included.
    ''' </summary>
    Public Overrides Function GetEntriesTab() As String(,)
        Dim entriesTab(6, 2) As String
        AddInfoparameterValueEntriesToTable(0, entriesTab, Me.cmmoSoilWork)
        AddInfoparameterValueEntriesToTable(1, entriesTab, Me.cmmoSemis)
        AddInfoparameterValueEntriesToTable(2, entriesTab, Me.cmmoPulverisation)
        AddInfoparameterValueEntriesToTable(3, entriesTab, Me.cmmoMecanicalWork)
        AddInfoparameterValueEntriesToTable(4, entriesTab, Me.cmmoFertilization)
        AddInfoparameterValueEntriesToTable(5, entriesTab, Me.cmmoRecolt)
        AddInfoparameterValueEntriesToTable(6, entriesTab, Me.cmmoIrrigation)

        Return entriesTab
    End Function

    ''' <summary>
    ''' Runs the three calculations in a fixed order. CalculCharges must come first because
    ''' CalculChargesMMO only adds up the group sums CalculCharges leaves in the cmmo fields;
    ''' reversed, it would total stale or zero values. The Boolean each step returns is not checked,
    ''' so the result is False only when one of them throws.
    ''' </summary>
    Public Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean
        Dim flagOK As Boolean = True
        Try
            Dim isCalculOK As Boolean = CalculCharges(indicatorsResult, currentAlsarenCulturalSystem, itk, alsarenCalcul)
            Dim isCalculOK2 As Boolean = CalculChargesOperationnelles(indicatorsResult, currentAlsarenCulturalSystem, itk, alsarenCalcul)
            Dim IsCalculOk3 As Boolean = CalculChargesMMO(indicatorsResult, currentAlsarenCulturalSystem, itk, alsarenCalcul)
        Catch ex As Exception
            flagOK = False
            MsgBox(ex.ToString)
        End Try
        Return flagOK
    End Function


    ''' <summary>
    ''' Fills each detailed CMMO field as a rate from the Itk times a unit cost, then builds the
    ''' seven group sums. Two patterns recur: a percentage frequency is divided by 100 and scaled by
    ''' a per-operation cost looked up by label through getParamterCMMOValue, while a passage count
    ''' multiplies that cost directly. Every value is read through getMaxValueAndZero with
    ''' indicatorsResult.chargeMecanicalAndLabor as the indicator being computed.
    ''' </summary>
    Public Function CalculCharges(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean

        Dim flagOK As Boolean = True

        ' Roller passes are priced only when the flag is set; with a frequency of 50 and a roller
        ' cost of 20, the charge is 50 / 100 × 20 = 10.
        If itk.intermediateCulture_SemisPreparation_SoilWork_Rolling.value.booleanValue Then
            CMMO_Rouleau.value = (itk.intermediateCulture_SemisPreparation_SoilWork_RollingFrequency.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) / 100) * getParamterCMMOValue(currentAlsarenCalcul, "Rouleau", indicatorsResult.chargeMecanicalAndLabor)
        End If

        ' Ploughing uses the same frequency-percentage rule as the roller, with the cost found
        ' under the label "Labour".
        If itk.intermediateCulture_SemisPreparation_SoilWork_Tillage.value.booleanValue Then
            CMMO_Labour.value = (itk.intermediateCulture_SemisPreparation_SoilWork_TillageFrequency.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) / 100) * getParamterCMMOValue(currentAlsarenCalcul, "Labour", indicatorsResult.chargeMecanicalAndLabor)
        End If

        ' Shallow work is a count of passes, not a percentage: 3 passes at a cost of 12 give 36.
        ' The guard reads the raw value, so a zero or negative count leaves the field untouched.
        If itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.value > 0 Then
            CMMO_TravauxSuperficiels.value = itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Travail superficiel sans labour", indicatorsResult.chargeMecanicalAndLabor)
        End If

        ' Subsoiling follows the percentage rule with the "Décompactage" cost.
        If itk.intermediateCulture_SemisPreparation_SoilWork_Unpacking.value.booleanValue Then
            CMMO_Décompactage.value = (itk.intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) / 100) * getParamterCMMOValue(currentAlsarenCalcul, "Décompactage", indicatorsResult.chargeMecanicalAndLabor)
        End If

        ' Intermediate-crop sowing is costed from the chosen machine's own CMMO value rather than
        ' a labelled parameter, scaled by the implant frequency percentage. A machine named "sans
        ' objet", or with an empty name, means no sowing, and the field is skipped.
        If itk.intermediateCulture_Implant_Material.workName <> "sans objet" And itk.intermediateCulture_Implant_Material.workName <> "" Then
            CMMO_SemisCultureIntermediaire.value = itk.intermediateCulture_Implant_Material.GetMaxCmmoValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * itk.intermediateCulture_Implant_ParametersFrequency.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) / 100
        End If


        ' Main-crop sowing can have several entries. Each contributes its frequency percentage
        ' times its machine's CMMO value: entries at 60% and 40% with machine values 30 and 25 add
        ' 18 + 10 = 28.
        Dim currentCMMOCulturePrincipaleSemisTotal As Double = 0.0
        For Each currentITKSemisParameters As ItkSemisParameters In itk.principalCultureSemis_itksSemisParameters
            If currentITKSemisParameters.principalCultureSemis_Material.workName <> "sans objet" And currentITKSemisParameters.principalCultureSemis_Material.workName <> "" Then
                ' CheckMobilisingUserParameters receives the indicator and the machine before that
                ' machine's value enters the total; entries without a real machine skip this call.
                CheckMobilisingUserParameters(indicatorsResult.chargeMecanicalAndLabor, currentITKSemisParameters.principalCultureSemis_Material)

                currentCMMOCulturePrincipaleSemisTotal += (currentITKSemisParameters.principalCultureSemis_CultureFrequency.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) / 100) * currentITKSemisParameters.principalCultureSemis_Material.GetMaxCmmoValueAndZero(indicatorsResult.chargeMecanicalAndLabor)

            End If

        Next
        ' Written back even when the list is empty or every entry is skipped, which resets the
        ' field to 0 rather than keeping an earlier value.
        Me.CMMO_SemisCulturePrincipale.value = currentCMMOCulturePrincipaleSemisTotal

        ''''''''''''''''''''''''''''''''''''
        ''' partie pulvérisation
        Dim currentCMMOPulvérisation As Double = itk.intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + itk.cultureProtectionChimical_Herbicides_PassageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + itk.cultureProtectionChimical_Insecticides_PassageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + itk.cultureProtectionChimical_Fungicides_PassageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + itk.cultureProtectionChimical_Others_PassageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)


        ' Spraying passes from intercrop chemical weeding and from the four crop-protection
        ' product groups are summed into one pass count. When biological protection is exactly
        ' "Contans", its frequency percentage is added as a fraction of a pass: 2 herbicide
        ' passes, 1 insecticide pass and Contans at 50% give 3.5 passes.
        If itk.cultureProtectionBiologicial.value = "Contans" Then
            currentCMMOPulvérisation = currentCMMOPulvérisation + itk.cultureProtectionBiologicialFrequency.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) / 100
        End If

        ' The combined pass count is priced once with the "Pulvérisation" cost; this field is
        ' always assigned, unlike the conditional ones around it.
        CMMO_Pulverisation.value = currentCMMOPulvérisation * getParamterCMMOValue(currentAlsarenCalcul, "Pulvérisation", indicatorsResult.chargeMecanicalAndLabor)


        ''''''''''''''''''''''''''''''''''''
        ''' partie travaux mécaniques

        If itk.cultureProtectionMecanical_Bineuse_PassageNumber.value > 0 Then
            ' The mechanical weeding tools (hoe, harrow, rotary hoe) are each priced as passes
            ' times their labelled cost, and only when the raw pass count is positive.
            CMMO_Bineuse.value = itk.cultureProtectionMecanical_Bineuse_PassageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Bineuse", indicatorsResult.chargeMecanicalAndLabor)
        End If

        If itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.value > 0 Then
            CMMO_HerseEtrille.value = itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Herse", indicatorsResult.chargeMecanicalAndLabor)
        End If

        If itk.cultureProtectionMecanical_HoueRotative_PassageNumber.value > 0 Then
            CMMO_HoueRotative.value = itk.cultureProtectionMecanical_HoueRotative_PassageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Houe rotative", indicatorsResult.chargeMecanicalAndLabor)
        End If

        ''''''''''''''''''''''''''''''''''''
        ''' CMMO partie fertilisation
        If itk.fertilizerMineral_ImputNumber.value > 0 Then
            ' Fertiliser spreading is costed per application: the mineral, manure and slurry input
            ' counts each multiply their own spreading cost, and each field is assigned only when
            ' its count is positive.
            CMMO_FertilisationMinerale.value = itk.fertilizerMineral_ImputNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Epandage engrais minéral", indicatorsResult.chargeMecanicalAndLabor)
        End If

        If itk.fertilizerOrganical_ImputNumberFumier.value > 0 Then
            CMMO_FertilisationFumier.value = itk.fertilizerOrganical_ImputNumberFumier.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Epandage fumier", indicatorsResult.chargeMecanicalAndLabor)
        End If

        If itk.fertilizerOrganical_ImputNumberLisier.value > 0 Then
            CMMO_FertilisationLisier.value = itk.fertilizerOrganical_ImputNumberLisier.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Epandage lisier", indicatorsResult.chargeMecanicalAndLabor)
        End If

        ''''''''''''''''''''''''''''''''''''
        ''' CMMO partie récoltes
        Dim currentCMMORecoltesCulture As Double = 0.0
        ' Harvests follow the main-crop sowing rule: each harvest with a real machine adds its
        ' frequency percentage times the machine's CMMO value. Unlike sowing, no
        ' CheckMobilisingUserParameters call is made here.
        For Each currentITKRecolteParameters As ItkRecolteParameters In itk.harvest_Recolts
            If currentITKRecolteParameters.harvest_Material.workName <> "sans objet" And currentITKRecolteParameters.harvest_Material.workName <> "" Then
                currentCMMORecoltesCulture += (currentITKRecolteParameters.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) / 100) * currentITKRecolteParameters.harvest_Material.GetMaxCmmoValueAndZero(indicatorsResult.chargeMecanicalAndLabor)
            End If
        Next


        ' Assigned unconditionally, so an empty harvest list yields 0.
        Me.CMMO_RecolteCulture.value = currentCMMORecoltesCulture


        ' Multi-annual mowing, hay and silage counts are always priced, even at zero, each with
        ' its own labelled cost.
        CMMO_FaucheEntretien.value = itk.harvestMultiAnnual_MowingNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Fauche/entretien", indicatorsResult.chargeMecanicalAndLabor)

        Me.CMMO_RecolteFoin.value = itk.harvestMultiAnnual_HayNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Récolte 'foin'", indicatorsResult.chargeMecanicalAndLabor)
        Me.CMMO_RecolteEnsilage.value = itk.harvestMultiAnnual_SilageNumber.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * getParamterCMMOValue(currentAlsarenCalcul, "Récolte 'ensilage'", indicatorsResult.chargeMecanicalAndLabor)

        ' Straw and stubble grinding uses the percentage rule and is counted in the harvest group
        ' sum below, not in the soil-work one.
        If itk.intermediateCulture_PostHarvest_GrindingStraw.value.booleanValue Then
            CMMO_BroyagePaillesChaumes.value = (itk.intermediateCulture_PostHarvest_GrindingStrawFrequency.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) / 100) * getParamterCMMOValue(currentAlsarenCalcul, "Broyage", indicatorsResult.chargeMecanicalAndLabor)
        End If


        ' Irrigation is the water quantity times the irrigation CMMO rate from the parameter set,
        ' with no label lookup: 100 units at 0.5 give 50.
        CMMO_Irrigation.value = itk.irrigation_WaterQuantity.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) * currentAlsarenCalcul.getAlsarenParameters().irrigation.CMMO.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)

        ' affectation aux sommes de CMMO
        ' CMMO du travail des sols
        cmmoSoilWork.value = Me.CMMO_Labour.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + Me.CMMO_TravauxSuperficiels.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + CMMO_Décompactage.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + Me.CMMO_Rouleau.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)

        ' CMMO des semis
        cmmoSemis.value = CMMO_SemisCultureIntermediaire.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + CMMO_SemisCulturePrincipale.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)

        ' CMMO de la pulvérisation
        cmmoPulverisation.value = CMMO_Pulverisation.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)

        ' CMMO des travaux mécaniques
        cmmoMecanicalWork.value = CMMO_Bineuse.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + CMMO_HerseEtrille.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + CMMO_HoueRotative.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)

        ' CMMO de la fertilisation
        cmmoFertilization.value = CMMO_FertilisationMinerale.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + Me.CMMO_FertilisationFumier.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + Me.CMMO_FertilisationLisier.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)

        ' CMMO des récoltes
        cmmoRecolt.value = Me.CMMO_RecolteCulture.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + CMMO_BroyagePaillesChaumes.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + CMMO_RecolteFoin.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + CMMO_RecolteEnsilage.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor) + CMMO_FaucheEntretien.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)

        ' CMMO de l'irrigation
        cmmoIrrigation.value = CMMO_Irrigation.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)

        ' Always reports success; CalculChargesMMO reads only the group sums this method leaves
        ' behind.
        Return flagOK
    End Function

    ''' <summary>
    ''' Totals the seven CMMO group sums into indicatorsResult.chargeMecanicalAndLabor and builds
    ''' its formula text from their names joined by " + ".
    ''' </summary>
    Public Function CalculChargesMMO(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean
        Dim flagOK As Boolean = True
        Dim chargesMMO As Double = 0.0
        ' The formula string is reset first because the lines below append to it; without the
        ' reset, a second run would repeat all seven names.
        indicatorsResult.chargeMecanicalAndLabor.formulaGeneral = ""
        ' Each group is added to the running total and its name appended to the formula in the
        ' same order, so the text matches the sum; group sums of 40, 28, 15, 0, 30, 60 and 0 give
        ' 173.
        chargesMMO += cmmoSoilWork.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)
        indicatorsResult.chargeMecanicalAndLabor.formulaGeneral += cmmoSoilWork.name
        chargesMMO += cmmoSemis.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)
        indicatorsResult.chargeMecanicalAndLabor.formulaGeneral += " + " + cmmoSemis.name
        chargesMMO += cmmoPulverisation.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)
        indicatorsResult.chargeMecanicalAndLabor.formulaGeneral += " + " + cmmoPulverisation.name
        chargesMMO += cmmoMecanicalWork.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)
        indicatorsResult.chargeMecanicalAndLabor.formulaGeneral += " + " + cmmoMecanicalWork.name
        chargesMMO += cmmoFertilization.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)
        indicatorsResult.chargeMecanicalAndLabor.formulaGeneral += " + " + cmmoFertilization.name
        chargesMMO += cmmoRecolt.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)
        indicatorsResult.chargeMecanicalAndLabor.formulaGeneral += " + " + cmmoRecolt.name
        chargesMMO += cmmoIrrigation.getMaxValueAndZero(indicatorsResult.chargeMecanicalAndLabor)
        indicatorsResult.chargeMecanicalAndLabor.formulaGeneral += " + " + cmmoIrrigation.name
        ' setResultValue is called only once the full total is known.
        indicatorsResult.chargeMecanicalAndLabor.setResultValue(chargesMMO)
        Return flagOK
    End Function
    ''' <summary>
    ''' Computes the operational charges (herbicides, insecticides, fungicides, other products,
    ''' fertilisers, seeds and biological control). Each is written into its own indicatorsResult
    ''' member, copied into the matching entry field, and then added into
    ''' indicatorsResult.chargeOperational. For the phyto groups, an entered charge takes
    ''' precedence; otherwise the cost is estimated as an IFT count times a per-IFT cost.
    ''' </summary>
    Public Function CalculChargesOperationnelles(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean
        Dim flagOK As Boolean = True

        'herbicide
        Dim herbicideChargeEnCultureSuperieur As Double = 0.0
        ' Main-crop herbicide: a positive entered charge wins; otherwise the cost is the first
        ' sowing entry's per-IFT herbicide cost times the herbicide IFT, so cost 30 and IFT 1.5
        ' give 45. Only entry 0 is used even when several sowing entries exist, and with no
        ' entries the value stays 0.
        If itk.cultureProtectionChimical_Herbicides_Charges.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides) > 0 Then
            herbicideChargeEnCultureSuperieur = itk.cultureProtectionChimical_Herbicides_Charges.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides)


        ElseIf (itk.principalCultureSemis_itksSemisParameters.Count > 0) Then
            herbicideChargeEnCultureSuperieur = itk.principalCultureSemis_itksSemisParameters.Item(0).cultureParameters.iftCostHerbicide.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides) * itk.cultureProtectionChimical_Herbicides_IFT.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides)
        End If
        Me.chargeHerbicidesProtectionCulture.value = herbicideChargeEnCultureSuperieur


        ' Intercrop seedbed weeding makes the same choice, but its per-IFT cost comes from the
        ' parameter set's intermediate-culture entry "IFT herbicide" rather than from the sowing
        ' entries, so no empty-list check is needed.
        If itk.intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides) > 0 Then
            Me.chargeHerbicidesPreparationSemisInterculture.value = itk.intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides)
        Else
            Me.chargeHerbicidesPreparationSemisInterculture.value = currentAlsarenCalcul.getAlsarenParameters().getIntermediateCultureIftCost("IFT herbicide").cost.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides) * itk.intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides)
        End If

        ' The herbicide result is the sum of the two halves (for example 45 + 12 = 57), and its
        ' formula names both parts.
        indicatorsResult.chargePhytoHerbicides.setResultValue(chargeHerbicidesProtectionCulture.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides) + chargeHerbicidesPreparationSemisInterculture.getMaxValueAndZero(indicatorsResult.chargePhytoHerbicides))
        indicatorsResult.chargePhytoHerbicides.formulaGeneral = chargeHerbicidesProtectionCulture.name + " + " + chargeHerbicidesPreparationSemisInterculture.name

        ' Read back from the stored result, so the entry field shows exactly what setResultValue
        ' kept.
        Me.phytoHerbicidesEntries.value = indicatorsResult.chargePhytoHerbicides.resultValue.value

        'insecticides
        Dim insecticideChargeEnCultureSuperieur As Double = 0.0
        ' Insecticides follow the entered-charge-or-IFT rule but set the result directly. When
        ' neither branch applies, setResultValue is not called, the result keeps its previous
        ' value, and that value is still copied into the entry field.
        If itk.cultureProtectionChimical_Insecticides_Charges.getMaxValueAndZero(indicatorsResult.chargePhytoInsecticides) > 0 Then
            indicatorsResult.chargePhytoInsecticides.setResultValue(itk.cultureProtectionChimical_Insecticides_Charges.getMaxValueAndZero(indicatorsResult.chargePhytoInsecticides))
        ElseIf (itk.principalCultureSemis_itksSemisParameters.Count > 0) Then
            indicatorsResult.chargePhytoInsecticides.setResultValue(itk.principalCultureSemis_itksSemisParameters.Item(0).cultureParameters.iftCostInsecticides.getMaxValueAndZero(indicatorsResult.chargePhytoInsecticides) * itk.cultureProtectionChimical_Insecticides_IFT.getMaxValueAndZero(indicatorsResult.chargePhytoInsecticides))
        End If
        Me.phytoInsecticidesEntries.value = indicatorsResult.chargePhytoInsecticides.resultValue.value


        ' fongicides
        Dim fongicideChargeEnCultureSuperieur As Double = 0.0
        ' Fungicides follow the insecticide pattern, using the fungicide cost and IFT of the first
        ' sowing entry; the guard reads the raw charge value.
        If itk.cultureProtectionChimical_Fungicides_Charges.value > 0 Then
            indicatorsResult.chargePhytoFungicides.setResultValue(itk.cultureProtectionChimical_Fungicides_Charges.getMaxValueAndZero(indicatorsResult.chargePhytoFungicides))
        ElseIf (itk.principalCultureSemis_itksSemisParameters.Count > 0) Then
            indicatorsResult.chargePhytoFungicides.setResultValue(itk.principalCultureSemis_itksSemisParameters.Item(0).cultureParameters.iftCostFongicides.getMaxValueAndZero(indicatorsResult.chargePhytoFungicides) * itk.cultureProtectionChimical_Fungicides_IFT.getMaxValueAndZero(indicatorsResult.chargePhytoFungicides))
        End If
        Me.phytoFongicidesEntries.value = indicatorsResult.chargePhytoFungicides.resultValue.value

        ' autres produits
        Dim autresChargeEnCultureSuperieur As Double = 0.0
        ' Other products follow the same pattern with their own cost and IFT.
        If itk.cultureProtectionChimical_Others_Charges.value > 0 Then
            indicatorsResult.chargePhytoOthers.setResultValue(itk.cultureProtectionChimical_Others_Charges.getMaxValueAndZero(indicatorsResult.chargePhytoOthers))
        ElseIf (itk.principalCultureSemis_itksSemisParameters.Count > 0) Then
            indicatorsResult.chargePhytoOthers.setResultValue(itk.principalCultureSemis_itksSemisParameters.Item(0).cultureParameters.iftCostOthers.getMaxValueAndZero(indicatorsResult.chargePhytoOthers) * itk.cultureProtectionChimical_Others_IFT.getMaxValueAndZero(indicatorsResult.chargePhytoOthers))
        End If
        Me.phytoOtherEntries.value = indicatorsResult.chargePhytoOthers.resultValue.value

        ' Engrais
        Dim engraisNCostValue As Double = -1.0
        Dim engraisPCostValue As Double
        Dim engraisKCostValue As Double

        engraisPCostValue = -1.0
        engraisKCostValue = -1
        ' The cropping system's price context picks the cost column (low, middle or high) for the
        ' three reference fertilisers; the value is lower-cased first, so the comparison ignores
        ' case.
        If currentAlsarenCulturalSystem.priceContextImputs.value.ToLower() = "bas" Then
            engraisNCostValue = currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais N – référence ammonitrate").costLowPriceContext.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            engraisPCostValue = currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais P – référence superphosphate").costLowPriceContext.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            engraisKCostValue = currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais K – référence chlorure de potasse").costLowPriceContext.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
        ElseIf currentAlsarenCulturalSystem.priceContextImputs.value.ToLower() = "moyen" Then
            engraisNCostValue = currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais N – référence ammonitrate").costMiddlePriceContext.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            engraisPCostValue = currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais P – référence superphosphate").costMiddlePriceContext.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            engraisKCostValue = currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais K – référence chlorure de potasse").costMiddlePriceContext.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
        ElseIf currentAlsarenCulturalSystem.priceContextImputs.value.ToLower() = "haut" Then
            engraisNCostValue = currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais N – référence ammonitrate").costHighPriceContext.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            engraisPCostValue = currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais P – référence superphosphate").costHighPriceContext.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            engraisKCostValue = currentAlsarenCalcul.getAlsarenParameters().getFertilizerParameters("engrais K – référence chlorure de potasse").costHighPriceContext.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
        End If

        ' Nitrogen cost is the mineral N quantity times the N reference cost; the organic
        ' fertiliser cost on the next line is added as an amount already priced.
        Dim totalChargesFertilizer As Double = itk.fertilizerMineral_QuantityNitrogenImput.getMaxValueAndZero(indicatorsResult.chargeFertilizers) * engraisNCostValue
        totalChargesFertilizer += itk.fertilizerOrganical_FerlitizerCost.getMaxValueAndZero(indicatorsResult.chargeFertilizers)

        'coût du P et du K exportés par les récoltes
        For Each currentITKRecolteParameters As ItkRecolteParameters In itk.harvest_Recolts
            ' Each harvest also charges for the phosphorus and potassium it removes: frequency
            ' percentage × yield × nutrient cost × export coefficient. With 100%, yield 8, P cost
            ' 1.2 and coefficient 7, the P part is 1 × 8 × 1.2 × 7 = 67.2.
            totalChargesFertilizer += (currentITKRecolteParameters.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.chargeFertilizers) / 100) * currentITKRecolteParameters.harvest_Productivity.getMaxValueAndZero(indicatorsResult.chargeFertilizers) * engraisPCostValue * currentITKRecolteParameters.harvest_Culture.exportCoefficientP.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            totalChargesFertilizer += (currentITKRecolteParameters.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.chargeFertilizers) / 100) * currentITKRecolteParameters.harvest_Productivity.getMaxValueAndZero(indicatorsResult.chargeFertilizers) * engraisKCostValue * currentITKRecolteParameters.harvest_Culture.exportCoefficientK.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            ' Both export coefficients are passed to checkValueAndAddIndicatorPb along with the
            ' fertiliser indicator, after they have been used in the total.
            checkValueAndAddIndicatorPb(indicatorsResult.chargeFertilizers, currentITKRecolteParameters.harvest_Culture.exportCoefficientP)
            checkValueAndAddIndicatorPb(indicatorsResult.chargeFertilizers, currentITKRecolteParameters.harvest_Culture.exportCoefficientK)
        Next

        'coût du P et du K exportés par les récoltes pluriannuelles
        For Each currentITKRecolteParameters As ItkPluriAnnualRecolte In itk.harvestMultiAnnual_Recolts
            ' Multi-annual harvests add their P and K exports by the same formula, using their own
            ' frequency, yield and culture.
            totalChargesFertilizer += (currentITKRecolteParameters.harvestMultiAnnual_CultureFrequency.getMaxValueAndZero(indicatorsResult.chargeFertilizers) / 100) * currentITKRecolteParameters.harvestMultiAnnual_Productivity.getMaxValueAndZero(indicatorsResult.chargeFertilizers) * engraisPCostValue * currentITKRecolteParameters.harvestMultiAnnual_Culture.exportCoefficientP.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            totalChargesFertilizer += (currentITKRecolteParameters.harvestMultiAnnual_CultureFrequency.getMaxValueAndZero(indicatorsResult.chargeFertilizers) / 100) * currentITKRecolteParameters.harvestMultiAnnual_Productivity.getMaxValueAndZero(indicatorsResult.chargeFertilizers) * engraisKCostValue * currentITKRecolteParameters.harvestMultiAnnual_Culture.exportCoefficientK.getMaxValueAndZero(indicatorsResult.chargeFertilizers)
            checkValueAndAddIndicatorPb(indicatorsResult.chargeFertilizers, currentITKRecolteParameters.harvestMultiAnnual_Culture.exportCoefficientP)
            checkValueAndAddIndicatorPb(indicatorsResult.chargeFertilizers, currentITKRecolteParameters.harvestMultiAnnual_Culture.exportCoefficientK)
        Next

        ' Set once, after both harvest loops have added their exports, and then mirrored into the
        ' entry field.
        indicatorsResult.chargeFertilizers.setResultValue(totalChargesFertilizer)
        Me.engraisEntries.value = indicatorsResult.chargeFertilizers.resultValue.value

        ' charges semences
        Dim totalSeedChargesIntermediateCulture As Double = 0.0
        Dim totalSeedChargesMainCulture As Double = 0.0

        ' Intermediate-crop seed cost applies only when an implant is named (not empty and not
        ' "sans objet"); it is the implant cost times the implant frequency percentage.
        If itk.intermediateCulture_Implant_Parameters.name <> "" And itk.intermediateCulture_Implant_Parameters.name <> "sans objet" Then
            totalSeedChargesIntermediateCulture = itk.intermediateCulture_Implant_Parameters.cost.getMaxValueAndZero(indicatorsResult.chargeSeeds) * (itk.intermediateCulture_Implant_ParametersFrequency.getMaxValueAndZero(indicatorsResult.chargeSeeds) / 100)
        End If

        ' Each main-crop sowing entry adds frequency percentage × sowing density × seed cost ×
        ' seed cost coefficient; 100%, density 2, cost 50 and coefficient 1.1 give 110.
        For Each currentITKSemisParameters As ItkSemisParameters In itk.principalCultureSemis_itksSemisParameters
            totalSeedChargesMainCulture += (currentITKSemisParameters.principalCultureSemis_CultureFrequency.getMaxValueAndZero(indicatorsResult.chargeSeeds) / 100) * currentITKSemisParameters.principalCultureSemis_SemisDensity.getMaxValueAndZero(indicatorsResult.chargeSeeds) * currentITKSemisParameters.cultureParameters.seedCostValu.getMaxValueAndZero(indicatorsResult.chargeSeeds) * currentITKSemisParameters.cultureParameters.coefficientSeedCostK.getMaxValueAndZero(indicatorsResult.chargeSeeds)
            ' Only the seed cost is passed to checkValueAndAddIndicatorPb; the density and the
            ' coefficient are not.
            checkValueAndAddIndicatorPb(indicatorsResult.chargeSeeds, currentITKSemisParameters.cultureParameters.seedCostValu)
        Next


        ' The seed result is the intermediate-crop total plus the main-crop total; both stay zero
        ' when nothing applies.
        indicatorsResult.chargeSeeds.setResultValue(totalSeedChargesIntermediateCulture + totalSeedChargesMainCulture)

        Me.semencesEntries.value = indicatorsResult.chargeSeeds.resultValue.value


        ' charges biologique
        indicatorsResult.chargeBiologique.setResultValue(itk.cultureProtectionBiological_Charges.getMaxValueAndZero(indicatorsResult.chargeBiologique) * itk.cultureProtectionBiologicialFrequency.getMaxValueAndZero(indicatorsResult.chargeBiologique) / 100)

        ' The biological result, set just above as its charges times the frequency percentage, is
        ' computed without the "Contans" check used for spraying passes, and is mirrored into its
        ' entry field here.
        Me.biologicalEntries.value = indicatorsResult.chargeBiologique.resultValue.value

        ' Operational charges are the sum of the seven component results, each read with
        ' getResultValue and with chargeOperational as the indicator being computed; this line
        ' must follow all seven setResultValue calls above.
        indicatorsResult.chargeOperational.setResultValue(indicatorsResult.chargePhytoHerbicides.getResultValue(indicatorsResult.chargeOperational) + indicatorsResult.chargePhytoInsecticides.getResultValue(indicatorsResult.chargeOperational) + indicatorsResult.chargePhytoFungicides.getResultValue(indicatorsResult.chargeOperational) + indicatorsResult.chargePhytoOthers.getResultValue(indicatorsResult.chargeOperational) + indicatorsResult.chargeBiologique.getResultValue(indicatorsResult.chargeOperational) + indicatorsResult.chargeFertilizers.getResultValue(indicatorsResult.chargeOperational) + indicatorsResult.chargeSeeds.getResultValue(indicatorsResult.chargeOperational))
        ' The formula lists the components' result names in the same order as the sum.
        indicatorsResult.chargeOperational.formulaGeneral = indicatorsResult.chargePhytoHerbicides.resultValue.name + " + " + indicatorsResult.chargePhytoInsecticides.resultValue.name + " + " + indicatorsResult.chargePhytoFungicides.resultValue.name + " + " + indicatorsResult.chargePhytoOthers.resultValue.name + " + " + indicatorsResult.chargeBiologique.resultValue.name + " + " + indicatorsResult.chargeFertilizers.resultValue.name + " + " + indicatorsResult.chargeSeeds.resultValue.name

        ' Always returns True; failures show up only as exceptions, which CalculateIndicator
        ' catches.
        Return flagOK
    End Function

End Class
End Namespace
