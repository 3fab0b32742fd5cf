' Counts the field passes of one crop management plan (itk) in three steps. Each itk input becomes
' a per-operation count in an Nbr_ field and a per-category subtotal in a passageNumber field.
' CalculateIndicator runs the spray count, then the mechanical-work count, then the overall total.
' Each step writes its sum and a text formula into a sub-result of indicatorsResult, and the last
' step reads the first two back, so that order must be kept. Inputs given as a percent frequency
' are divided by 100, while plain pass counts are added as they are, so every total can be
' fractional.
Namespace Data

    <Serializable()>
    Public Class IndicatorPassagesNumber
        Inherits IndicatorResult

        ''' <summary>
        ''' Per-category subtotals, each built with a French label and the number 0. The Calcul
        ''' methods overwrite them, and GetEntriesTab does not show them.
        ''' </summary>
        Public passageNumberInterculture As New parameterValue("Nombre de passage Interculture", 0, "", True)
        Public passageNumberChimicalProtection As New parameterValue("Nombre de passage protection chimique", 0, "", True)
        Public passageNumberSoilWork As New parameterValue("Nombre de passage travail du sol", 0, "", True)
        Public passageNumberSemis As New parameterValue("Nombre de passage Semis", 0, "", True)
        Public passageNumberMecanicalProtection As New parameterValue("Nombre de passage Protection mécanique", 0, "", True)
        Public passageNumberFertilisation As New parameterValue("Nombre de passage Fertilisation", 0, "", True)
        Public passageNumberRecolt As New parameterValue("Nombre de passage Récolte", 0, "", True)

        ''' <summary>
        ''' Per-operation counts, each built with a French label and 0. Each one is a row of
        ''' GetEntriesTab and a term of one category subtotal.
        ''' </summary>
        Public Nbr_labour As New parameterValue("Nb passages Labour", 0, "", True)
        Public Nbr_TravauxSuperficiels As New parameterValue("Nb passages Travaux superficiels", 0, "", True)
        Public Nbr_Decomptage As New parameterValue("Nb passages Décompactage", 0, "", True)
        Public Nbr_Rouleau As New parameterValue("Nb passages Rouleau", 0, "", True)
        Public Nbr_SemisCultureIntermediaire As New parameterValue("Nb passages Semis Culture Intermédiaire", 0, "", True)
        Public Nbr_SemisCulturePrincipale As New parameterValue("Nb passages Semis Cultures", 0, "", True)
        Public Nbr_Pulverisation As New parameterValue("Nb passages Pulvérisation", 0, "", True)
        Public Nbr_Bineuse As New parameterValue("Nb passages Bineuse", 0, "", True)
        Public Nbr_HerseEtrille As New parameterValue("Nb passages Herse Etrille", 0, "", True)
        Public Nbr_HoueRotative As New parameterValue("Nb passages Houe Rotative", 0, "", True)
        Public Nbr_FertilisationEngrais As New parameterValue("Nb passages Epandage engrais", 0, "", True)
        Public Nbr_FertilisationFumier As New parameterValue("Nb passages Fertilisation Fumier", 0, "", True)
        Public Nbr_FertilisationLisier As New parameterValue("Nb passages Fertilisation Lisier", 0, "", True)
        Public Nbr_RecolteCulture As New parameterValue("Nb passages Récoltes Cultures", 0, "", True)
        Public Nbr_BroyagePaillesChaumes As New parameterValue("Nb passages Broyage Pailles Chaumes", 0, "", True)
        Public Nbr_RecolteFoin As New parameterValue("Nb passages Récolte Foin", 0, "", True)
        Public Nbr_RecolteEnsilage As New parameterValue("Nb passages Récolte Ensilage", 0, "", True)
        Public Nbr_FaucheEntretien As New parameterValue("Nb passages Fauche Entretien", 0, "", True)

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Sets the name and unit of the inherited resultValue and the inherited French description
        ''' once the parameterless constructor has run.
        ''' </summary>
        Public Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
            Me.New()
            resultValue.name = resultname
            resultValue.unit = resultUnit
            Me.frenchDescription = frenchDescription
        End Sub


        Public Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)

        End Sub

        Public Overrides Function GetEntriesTab() As String(,)
            ' VB array bounds are upper indices, so (17, 2) gives 18 rows of 3 columns, one row
            ' per Nbr_ field. The rows run in display order: soil work, sowing, spraying and
            ' mechanical weeding, fertilisation, then harvest and mowing.
            Dim returnTab(17, 2) As String

            AddInfoparameterValueEntriesToTable(0, returnTab, Nbr_labour)
            AddInfoparameterValueEntriesToTable(1, returnTab, Nbr_TravauxSuperficiels)
            AddInfoparameterValueEntriesToTable(2, returnTab, Nbr_Decomptage)
            AddInfoparameterValueEntriesToTable(3, returnTab, Nbr_Rouleau)

            AddInfoparameterValueEntriesToTable(4, returnTab, Nbr_SemisCultureIntermediaire)
            AddInfoparameterValueEntriesToTable(5, returnTab, Nbr_SemisCulturePrincipale)

            AddInfoparameterValueEntriesToTable(6, returnTab, Nbr_Pulverisation)
            AddInfoparameterValueEntriesToTable(7, returnTab, Nbr_Bineuse)
            AddInfoparameterValueEntriesToTable(8, returnTab, Nbr_HerseEtrille)
            AddInfoparameterValueEntriesToTable(9, returnTab, Nbr_HoueRotative)

            AddInfoparameterValueEntriesToTable(10, returnTab, Nbr_FertilisationEngrais)
            AddInfoparameterValueEntriesToTable(11, returnTab, Nbr_FertilisationFumier)
            AddInfoparameterValueEntriesToTable(12, returnTab, Nbr_FertilisationLisier)
            AddInfoparameterValueEntriesToTable(13, returnTab, Nbr_RecolteCulture)
            AddInfoparameterValueEntriesToTable(14, returnTab, Nbr_BroyagePaillesChaumes)
            AddInfoparameterValueEntriesToTable(15, returnTab, Nbr_RecolteFoin)
            AddInfoparameterValueEntriesToTable(16, returnTab, Nbr_RecolteEnsilage)
            AddInfoparameterValueEntriesToTable(17, returnTab, Nbr_FaucheEntretien)

            Return returnTab
        End Function

        ''' <summary>
        ''' Runs the three counting steps and reports success as a Boolean rather than throwing.
        ''' </summary>
        Public Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean
            Dim isCalculOk As Boolean = True


            Try
                ' Order matters: CalculTotalWorkPassageNumber reads the spray and mechanical-work
                ' results that the first two calls store in indicatorsResult.
                Dim isCalculPulvOk As Boolean = CalculPulverisationPassageNumber(indicatorsResult, currentAlsarenCulturalSystem, itk, alsarenCalcul)
                Dim isCalculMecanicalWorkPassageNumberOk As Boolean = CalculMecanicalWorkPassageNumber(indicatorsResult, currentAlsarenCulturalSystem, itk, alsarenCalcul)
                Dim isCalculTotalWorkPassageNumberOk As Boolean = CalculTotalWorkPassageNumber(indicatorsResult, currentAlsarenCulturalSystem, itk, alsarenCalcul)

            Catch ex As Exception
                ' Each step always returns True, so only an exception makes this False. A throwing
                ' step stops the later ones but leaves the values the earlier steps already wrote.
                isCalculOk = False
            End Try

            Return isCalculOk
        End Function

        ''' <summary>
        ''' Sums the five kinds of chemical spraying passes (intermediate-crop weeding, herbicides,
        ''' insecticides, fungicides, others) and publishes the sum in
        ''' indicatorsResult.passageNumberSpray.
        ''' </summary>
        Public Function CalculPulverisationPassageNumber(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean
            Dim isCalculOk As Boolean = True
            Dim formula As String = ""

            ' Reset first because the blocks below add onto this value; without it a second call
            ' would add to the first call's sum.
            passageNumberChimicalProtection.value = 0

            'Crée la variable Ninter-Pulv-1 pour le count du nombre d'imput pour la Pulverisation lors de l'application de produit chimique en vue de la préparation du semis intermédiaire
            If (itk.intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.value > 0) Then
                ' Adds onto passageNumberChimicalProtection, which is set back to 0 at the start
                ' of each call.
                passageNumberChimicalProtection.value += (itk.intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray))
            End If
            ' The name is appended whether or not the value counted, so the formula always lists
            ' all five terms and begins with " + ".
            formula &= " + " & itk.intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.name

            'Crée la variable Ninter-Pulv-2 pour le count du nombre d'imput pour la Pulverisation lors de l'application d'herbicide sur la culture principale
            If (itk.cultureProtectionChimical_Herbicides_PassageNumber.value > 0) Then
                passageNumberChimicalProtection.value += (itk.cultureProtectionChimical_Herbicides_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray))
            End If
            formula &= " + " & itk.cultureProtectionChimical_Herbicides_PassageNumber.name

            'Crée la variable Ninter-Pulv-3 pour le count du nombre d'imput pour la Pulverisation lors de l'application d'un insecticide sur la culture principale
            If (itk.cultureProtectionChimical_Insecticides_PassageNumber.value > 0) Then
                passageNumberChimicalProtection.value += (itk.cultureProtectionChimical_Insecticides_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray))
            End If
            formula &= " + " & itk.cultureProtectionChimical_Insecticides_PassageNumber.name

            'Crée la variable Ninter-Pulv-4 pour le count du nombre d'imput pour la Pulverisation lors de l'application de fongicides sur la culture principale
            If (itk.cultureProtectionChimical_Fungicides_PassageNumber.value > 0) Then
                passageNumberChimicalProtection.value += (itk.cultureProtectionChimical_Fungicides_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray))
            End If
            formula &= " + " & itk.cultureProtectionChimical_Fungicides_PassageNumber.name

            'Crée la variable Ninter-Pulv-5 pour le count du nombre d'imput pour la Pulverisation lors de l'application d'autres produits sur la culture principale
            If (itk.cultureProtectionChimical_Others_PassageNumber.value > 0) Then
                passageNumberChimicalProtection.value += (itk.cultureProtectionChimical_Others_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray))
            End If
            formula &= " + " & itk.cultureProtectionChimical_Others_PassageNumber.name

            ' Example: 2 herbicide passes, 1 fungicide pass and 0 for the rest give
            ' passageNumberChimicalProtection = 3, copied into the Pulverisation row.
            Nbr_Pulverisation.value = passageNumberChimicalProtection.value
            ' Stored on the shared indicatorsResult so that CalculTotalWorkPassageNumber can later
            ' add it to the grand total.
            indicatorsResult.passageNumberSpray.setResultValue(Nbr_Pulverisation.value)
            indicatorsResult.passageNumberSpray.formulaGeneral = formula
            Return isCalculOk
        End Function

        ''' <summary>
        ''' Adds soil work, intermediate and principal sowing, mechanical weeding and straw grinding
        ''' into one mechanical-work total. It stores that total and its formula in
        ''' indicatorsResult.passageNumberMecanicalWork.
        ''' </summary>
        Public Function CalculMecanicalWorkPassageNumber(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean
            Dim isCalculOk As Boolean = True
            Dim formula As String = ""
            Dim total As Double

            total = 0

            If (itk.intermediateCulture_SemisPreparation_SoilWork_Rolling.value.booleanValue()) Then
                ' Rolling counts only when its Boolean flag is set, and its frequency is a
                ' percent: 50 gives 0.5 passes.
                Nbr_Rouleau.value = ((itk.intermediateCulture_SemisPreparation_SoilWork_RollingFrequency.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork)) / 100)
            End If
            formula &= " + " & itk.intermediateCulture_SemisPreparation_SoilWork_RollingFrequency.name

            If (itk.intermediateCulture_SemisPreparation_SoilWork_Tillage.value.booleanValue()) Then
                Nbr_labour.value = (itk.intermediateCulture_SemisPreparation_SoilWork_TillageFrequency.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork) / 100)
            End If
            formula &= " + " & itk.intermediateCulture_SemisPreparation_SoilWork_TillageFrequency.name

            If (itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.value > 0) Then
                ' Superficial work is already a pass count, so unlike the frequencies around it,
                ' it is not divided by 100.
                Nbr_TravauxSuperficiels.value = (itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork))
            End If
            formula &= " + " & itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.name

            If (itk.intermediateCulture_SemisPreparation_SoilWork_Unpacking.value.booleanValue()) Then
                Nbr_Decomptage.value = (itk.intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork) / 100)
            End If
            formula &= " + " & itk.intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency.name

            ' Soil-work subtotal: roller + ploughing + superficial work + subsoiling, e.g. 0.5 + 1
            ' + 2 + 0 = 3.5.
            passageNumberSoilWork.value = (Nbr_Rouleau.value + Nbr_labour.value + Nbr_TravauxSuperficiels.value + Nbr_Decomptage.value)
            total += passageNumberSoilWork.value

            ' Intermediate sowing counts only when the cover is not bare soil (the name is
            ' lower-cased before the compare) and a machine is named other than "sans objet". The
            ' machine names are compared case-sensitively.
            If ((itk.intermediateCulture_Implant_Parameters.name.ToLower <> "sol nu") And (itk.intermediateCulture_Implant_Material.workName <> "sans objet") And (itk.intermediateCulture_Implant_Material.workName <> "")) Then
                Nbr_SemisCultureIntermediaire.value = ((itk.intermediateCulture_Implant_ParametersFrequency.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork)) / 100)
            End If
            formula &= " + (" & itk.intermediateCulture_Implant_ParametersFrequency.name & " / 100 ) Si (culture intermediaire <> sol nu ET materiel <> sans objet)"
            total += Nbr_SemisCultureIntermediaire.value

            Dim semisCultureDouble As Double = 0
            formula &= " + somme de (si matériel utilisé # « Sans objet », alors fréquence X 1) pour chaque semis renseigné"
            ' Each principal-crop sowing with a real machine adds its frequency / 100. Two sowings
            ' at 100 and 50 give 1.5, and a sowing whose machine is empty or "sans objet" adds
            ' nothing.
            For Each semisCulture As ItkSemisParameters In itk.principalCultureSemis_itksSemisParameters
                If ((semisCulture.principalCultureSemis_Material.workName <> "sans objet") And (semisCulture.principalCultureSemis_Material.workName <> "")) Then
                    ' Called only for the sowings that are counted, with the same sub-result the
                    ' frequency is read against.
                    CheckMobilisingUserParameters(indicatorsResult.passageNumberMecanicalWork, semisCulture.principalCultureSemis_Material)
                    semisCultureDouble += ((semisCulture.principalCultureSemis_CultureFrequency.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork)) / 100)
                End If
            Next
            ' The same sum fills both the detail row and the sowing subtotal.
            Nbr_SemisCulturePrincipale.value = semisCultureDouble
            passageNumberSemis.value = (semisCultureDouble)
            total += passageNumberSemis.value

            ' Zeroed before the gates so that a count of 0 or less leaves 0 in these rows.
            Nbr_Bineuse.value = 0
            Nbr_HerseEtrille.value = 0
            Nbr_HoueRotative.value = 0
            'Nombre de passages bineuse
            If (itk.cultureProtectionMecanical_Bineuse_PassageNumber.value > 0) Then
                ' Mechanical weeding inputs are pass counts and are taken without division.
                Nbr_Bineuse.value = (itk.cultureProtectionMecanical_Bineuse_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork))
            End If
            formula &= " + " & itk.cultureProtectionMecanical_Bineuse_PassageNumber.name

            If (itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.value > 0) Then
                Nbr_HerseEtrille.value = (itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork))
            End If
            formula &= " + " & itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.name

            If (itk.cultureProtectionMecanical_HoueRotative_PassageNumber.value > 0) Then
                Nbr_HoueRotative.value = (itk.cultureProtectionMecanical_HoueRotative_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork))
            End If
            formula &= " + " & itk.cultureProtectionMecanical_HoueRotative_PassageNumber.name

            ' Mechanical-weeding subtotal: hoe + tine harrow + rotary hoe.
            passageNumberMecanicalProtection.value = (Nbr_Bineuse.value + Nbr_HerseEtrille.value + Nbr_HoueRotative.value)
            total += passageNumberMecanicalProtection.value

            If (itk.intermediateCulture_PostHarvest_GrindingStraw.value.booleanValue()) Then
                ' Straw grinding is gated by its flag and given as a percent frequency, and it
                ' alone makes up the interculture subtotal.
                Nbr_BroyagePaillesChaumes.value = ((itk.intermediateCulture_PostHarvest_GrindingStrawFrequency.getMaxValueAndZero(indicatorsResult.passageNumberMecanicalWork)) / 100)
            End If
            formula &= " + " & itk.intermediateCulture_PostHarvest_GrindingStrawFrequency.name
            passageNumberInterculture.value = Nbr_BroyagePaillesChaumes.value
            total += passageNumberInterculture.value

            ' Example: soil 3.5 + intermediate sowing 1 + principal sowing 1.5 + weeding 2 +
            ' grinding 0.5 gives 8.5.
            indicatorsResult.passageNumberMecanicalWork.setResultValue(total)
            indicatorsResult.passageNumberMecanicalWork.formulaGeneral = formula
            Return isCalculOk
        End Function

        ''' <summary>
        ''' Builds the grand total of passes on this indicator itself: mechanical work and spraying
        ''' from the earlier steps, then fertilisation and harvests computed here.
        ''' </summary>
        Public Function CalculTotalWorkPassageNumber(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef alsarenCalcul As AlsarenCalcul) As Boolean
            Dim isCalculOk As Boolean = True
            Dim formula As String = ""
            Dim total As Double

            total = 0

            ' These two sub-results must already hold this run's values, which is why
            ' CalculateIndicator calls this step last. Their formulas are chained, and each
            ' already begins with " + ".
            total += indicatorsResult.passageNumberMecanicalWork.getResultValue(indicatorsResult.passageNumber)
            formula &= indicatorsResult.passageNumberMecanicalWork.formulaGeneral

            total += indicatorsResult.passageNumberSpray.getResultValue(indicatorsResult.passageNumber)
            formula &= indicatorsResult.passageNumberSpray.formulaGeneral

            'Nombre d'imput fertilisation à partir d'engrais chimique
            If (itk.fertilizerMineral_ImputNumber.value > 0) Then
                ' Fertilisation inputs are counts, so they are not divided by 100. A row is set
                ' only when its input is above 0.
                Nbr_FertilisationEngrais.value = itk.fertilizerMineral_ImputNumber.getMaxValueAndZero(indicatorsResult.passageNumber)
            End If
            ' The formula text names the nbrFertilizer parameters, while the value above is read
            ' from the fertilizer ImputNumber parameters.
            formula &= " + " & itk.nbrFertilizerMineral.name

            'Nombre d'imput fertilisation à partir de fumier
            If (itk.fertilizerOrganical_ImputNumberFumier.value > 0) Then
                Nbr_FertilisationFumier.value = itk.fertilizerOrganical_ImputNumberFumier.getMaxValueAndZero(indicatorsResult.passageNumber)
            End If
            formula &= " + " & itk.nbrFertilizerFumier.name

            'Nombre d'imput fertilisation à partir de lisier
            If (itk.fertilizerOrganical_ImputNumberLisier.value > 0) Then
                Nbr_FertilisationLisier.value = itk.fertilizerOrganical_ImputNumberLisier.getMaxValueAndZero(indicatorsResult.passageNumber)
            End If
            formula &= " + " & itk.nbrFertilizerLisier.name

            ' Fertilisation subtotal: mineral + manure + slurry spreadings.
            passageNumberFertilisation.value = (Nbr_FertilisationEngrais.value + Nbr_FertilisationFumier.value + Nbr_FertilisationLisier.value)
            total += passageNumberFertilisation.value

            'Nombre d'imput de récolte de la culture principale 
            formula &= " + somme de fréquence pour chaque récolte renseignée"
            Dim principalCultureRecolteImputFrequency As Double = 0
            ' Like principal sowing, each harvest with a real machine adds its frequency / 100.
            ' Unlike sowing, it makes no CheckMobilisingUserParameters call.
            For Each itkRecolte As ItkRecolteParameters In itk.harvest_Recolts
                If ((itkRecolte.harvest_Material.workName <> "sans objet") And (itkRecolte.harvest_Material.workName <> "")) Then
                    principalCultureRecolteImputFrequency += (itkRecolte.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.passageNumber)) / 100
                End If
            Next
            Nbr_RecolteCulture.value = principalCultureRecolteImputFrequency

            'Nombre de passages de fauche, de récolte de foin et d'ensilage
            Nbr_FaucheEntretien.value = (itk.harvestMultiAnnual_MowingNumber.getMaxValueAndZero(indicatorsResult.passageNumber))
            Nbr_RecolteFoin.value = (itk.harvestMultiAnnual_HayNumber.getMaxValueAndZero(indicatorsResult.passageNumber))
            Nbr_RecolteEnsilage.value = (itk.harvestMultiAnnual_SilageNumber.getMaxValueAndZero(indicatorsResult.passageNumber))
            ' The mowing, hay and silage counts above are read with no gate and no division.
            ' Example: a harvest at 100% plus 2 hay cuts, 0 mowings and 1 silage gives 1 + 2 + 0 +
            ' 1 = 4.
            passageNumberRecolt.value = Nbr_RecolteCulture.value + Nbr_RecolteFoin.value + Nbr_FaucheEntretien.value + Nbr_RecolteEnsilage.value
            total += passageNumberRecolt.value

            ' Example: mechanical 8.5 + spray 3 + fertilisation 3 + harvest 4 = 18.5, stored as
            ' this indicator's own result together with the combined formula.
            setResultValue(total)
            formulaGeneral = formula
            Return isCalculOk
        End Function

    End Class

End Namespace
