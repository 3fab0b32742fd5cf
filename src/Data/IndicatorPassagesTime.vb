' Works out the time per hectare that a crop itinerary spends on field passes. It multiplies the
' counts or percentage frequencies entered on the Itk by a time per operation, and reads those
' times either from getParamterTimeValue or from the chosen material's working time. Each
' per-operation result goes into a private Time_ field and is summed into the public category
' totals. The three category sums are written into the shared IndicatorsResult as
' passageTimeSpray, passageTimeMecanicalWork and passageTime, each with a readable formula string.
' CalculateIndicator must run spraying, then mechanical work, then the total, because the total
' reads back the first two results.
Namespace Data

    <Serializable()> _
    Public Class IndicatorPassagesTime
        Inherits IndicatorResult

#Region "Public Results - Can be access like other indicators to the Results Container"
        ''' <summary>
        ''' Category totals that other code reads as results: soil work, mechanical weeding, sowing,
        ''' spraying, fertilisation and harvest. Each is rebuilt from the private per-operation
        ''' fields below on every calculation.
        ''' </summary>
        Public timeSoilWork As parameterValue
        Public timeMecanicalWork As parameterValue
        Public timeSemis As parameterValue
        Public timeProtectionCulturesPulverisation As parameterValue
        Public timeFertilisation As parameterValue
        Public timeRecolt As parameterValue
#End Region

#Region " Indicator Specfic calculation results - not meant to be access like other indicators press Results "
        ''' <summary>
        ''' Per-operation times in h/ha that feed the category totals and the rows of GetEntriesTab.
        ''' Several are assigned only when their Itk switch or count allows it, so a skipped
        ''' operation keeps whatever value it already held: zero after construction, or the result
        ''' of an earlier calculation on the same instance.
        ''' </summary>
        Private Time_Labour As parameterValue
        Private Time_TravauxSuperficiels As parameterValue
        Private Time_Décompactage As parameterValue
        Private Time_Rouleau As parameterValue
        Private Time_SemisCultureIntermediaire As parameterValue
        Private Time_SemisCulturePrincipale As parameterValue
        Private Time_Pulverisation As parameterValue
        Private Time_Bineuse As parameterValue
        Private Time_HerseEtrille As parameterValue
        Private Time_HoueRotative As parameterValue
        Private Time_FertilisationEngrais As parameterValue
        Private Time_FertilisationMinerale As parameterValue
        Private Time_FertilisationFumier As parameterValue
        Private Time_FertilisationLisier As parameterValue
        Private Time_RecolteCulture As parameterValue
        Private Time_BroyagePaillesChaumes As parameterValue
        Private Time_RecolteFoin As parameterValue
        Private Time_RecolteEnsilage As parameterValue
        Private Time_FaucheEntretien As parameterValue
#End Region


#Region " Constructors "
        Public Sub New()
            ' The category totals are built with an empty unit string, while the per-operation
            ' values below are labelled h/ha.
            timeSoilWork = New parameterValue("Temps des travaux du sol", 0, "", True)
            timeMecanicalWork = New parameterValue("Temps des travaux mécaniques", 0, "", True)
            timeSemis = New parameterValue("Temps de semis des cultures", 0, "", True)
            timeProtectionCulturesPulverisation = New parameterValue("Temps de protection des cultures par pulvérisation", 0, "", True)
            timeFertilisation = New parameterValue("Temps de Fertilisation", 0, "", True)
            timeRecolt = New parameterValue("Temps de récolte", 0, "", True)
            Time_Labour = New parameterValue("Tps passage Labour", 0, "h/ha", True)
            Time_TravauxSuperficiels = New parameterValue("Tps passage Travaux superficiels", 0, "h/ha", True)
            Time_Décompactage = New parameterValue("Tps passage Décompactage", 0, "h/ha", True)
            Time_Rouleau = New parameterValue("Tps passage Rouleau", 0, "h/ha", True)
            Time_SemisCultureIntermediaire = New parameterValue("Tps passage Semis Culture Intermédiaire", 0, "h/ha", True)
            Time_SemisCulturePrincipale = New parameterValue("Tps passage Semis Cultures", 0, "h/ha", True)
            Time_Pulverisation = New parameterValue("Tps passage Pulvérisation", 0, "h/ha", True)
            Time_Bineuse = New parameterValue("Tps passage Bineuse", 0, "h/ha", True)
            Time_HerseEtrille = New parameterValue("Tps passage Herse Etrille", 0, "h/ha", True)
            Time_HoueRotative = New parameterValue("Tps passage Houe Rotative", 0, "h/ha", True)
            Time_FertilisationEngrais = New parameterValue("Tps passage Epandage engrais", 0, "h/ha", True)
            Time_FertilisationMinerale = New parameterValue("Tps passage Fertilisation Minerale", 0, "h/ha", True)
            Time_FertilisationFumier = New parameterValue("Tps passage Fertilisation Fumier", 0, "h/ha", True)
            Time_FertilisationLisier = New parameterValue("Tps passage Fertilisation Lisier", 0, "h/ha", True)
            Time_RecolteCulture = New parameterValue("Tps passage Récoltes Cultures", 0, "h/ha", True)
            Time_BroyagePaillesChaumes = New parameterValue("Tps passage Broyage Pailles Chaumes", 0, "h/ha", True)
            Time_RecolteFoin = New parameterValue("Tps passage Récolte Foin", 0, "h/ha", True)
            Time_RecolteEnsilage = New parameterValue("Tps passage Récolte Ensilage", 0, "h/ha", True)
            Time_FaucheEntretien = New parameterValue("Tps passage Fauche Entretien", 0, "h/ha", True)

        End Sub
        ''' <summary>
        ''' Runs the parameterless constructor first so that every parameterValue exists, then names
        ''' the inherited resultValue and sets its unit and French description.
        ''' </summary>
        Public Sub New(ByVal resultname As String, ByVal resultUnit As String, ByVal frenchDescription As String)
            Me.New()
            Me.resultValue.name = resultname
            Me.resultValue.unit = resultUnit
            Me.frenchDescription = frenchDescription
        End Sub
#End Region

#Region "Get Entries"
        Public Sub setEntries(ByRef indicatorsResult As IndicatorsResult, ByRef culturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul)

        End Sub
        Public Overrides Function GetEntriesTab() As String(,)
            ' The bounds are inclusive, so this gives 19 rows by 3 columns, one row per private
            ' Time_ field in declaration order. Adding a field needs a larger first bound and
            ' another call below.
            Dim entriesTab(,) As String = New String(18, 2) {}
            ' The inherited helper fills row 0 of the table from this parameterValue. The
            ' following calls fill rows 1 to 18 in the same way.
            Me.AddInfoparameterValueEntriesToTable(0, entriesTab, Time_Labour)
            Me.AddInfoparameterValueEntriesToTable(1, entriesTab, Time_TravauxSuperficiels)
            Me.AddInfoparameterValueEntriesToTable(2, entriesTab, Time_Décompactage)
            Me.AddInfoparameterValueEntriesToTable(3, entriesTab, Time_Rouleau)
            Me.AddInfoparameterValueEntriesToTable(4, entriesTab, Time_SemisCultureIntermediaire)
            Me.AddInfoparameterValueEntriesToTable(5, entriesTab, Time_SemisCulturePrincipale)
            Me.AddInfoparameterValueEntriesToTable(6, entriesTab, Time_Pulverisation)
            Me.AddInfoparameterValueEntriesToTable(7, entriesTab, Time_Bineuse)
            Me.AddInfoparameterValueEntriesToTable(8, entriesTab, Time_HerseEtrille)
            Me.AddInfoparameterValueEntriesToTable(9, entriesTab, Time_HoueRotative)
            Me.AddInfoparameterValueEntriesToTable(10, entriesTab, Time_FertilisationEngrais)
            Me.AddInfoparameterValueEntriesToTable(11, entriesTab, Time_FertilisationMinerale)
            Me.AddInfoparameterValueEntriesToTable(12, entriesTab, Time_FertilisationFumier)
            Me.AddInfoparameterValueEntriesToTable(13, entriesTab, Time_FertilisationLisier)
            Me.AddInfoparameterValueEntriesToTable(14, entriesTab, Time_RecolteCulture)
            Me.AddInfoparameterValueEntriesToTable(15, entriesTab, Time_BroyagePaillesChaumes)
            Me.AddInfoparameterValueEntriesToTable(16, entriesTab, Time_RecolteFoin)
            Me.AddInfoparameterValueEntriesToTable(17, entriesTab, Time_RecolteEnsilage)
            Me.AddInfoparameterValueEntriesToTable(18, entriesTab, Time_FaucheEntretien)
            Return entriesTab
        End Function
#End Region

#Region "Calculation"

        ''' <summary>
        ''' All calculation done in indicator PassagesNumbers need to return true before any of the calculation can be done
        ''' </summary>
        Public Overrides Function CalculateIndicator(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean
            ' Only an exception turns this to False. The Boolean returned by each sub-calculation
            ' is stored but never checked, and the shown sub-calculations always return True.
            Dim calculationSucceded As Boolean = True
            Try

                ' The order matters. CalculTimeTotal reads the results and formula strings that
                ' the first two calls have just written into indicatorsResult, so calling it first
                ' would sum stale or empty values.
                Dim resultTimeSpray As Boolean = CalculTimeSpray(indicatorsResult, currentAlsarenCulturalSystem, itk, currentAlsarenCalcul)
                Dim resultTimeMecanicalWork As Boolean = CalculTimeMecanicalWork(indicatorsResult, currentAlsarenCulturalSystem, itk, currentAlsarenCalcul)
                Dim resultTimeTotal As Boolean = CalculTimeTotal(indicatorsResult, currentAlsarenCulturalSystem, itk, currentAlsarenCalcul)
            Catch ex As Exception
                calculationSucceded = False
            End Try
            Return calculationSucceded
        End Function

        ''' <summary>
        ''' Adds up the spray passage counts of the five chemical categories and multiplies the sum
        ''' once by the sprayer time. For example, 3 herbicide and 2 fungicide passages with a time
        ''' of 0.3 h/ha give 5 × 0.3 = 1.5 h/ha. The values are read against passageNumberSpray, and
        ''' the result is written to passageTimeSpray.
        ''' </summary>
        Public Function CalculTimeSpray(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean
            Dim calculationSucceded As Boolean = True
            Dim tempTimeSpray As Double = 0
            Dim formulaGeneral As String = ""

            ' Only a positive count is read and added, so zero or negative entries contribute
            ' nothing to the sum.
            If itk.intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.value > 0 Then
                tempTimeSpray += itk.intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray)
            End If
            ' The formula term is appended whether or not the count was used, so the formula
            ' always lists all five categories and starts with " + ".
            formulaGeneral &= " + " & itk.intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.name

            If itk.cultureProtectionChimical_Herbicides_PassageNumber.value > 0 Then
                tempTimeSpray += itk.cultureProtectionChimical_Herbicides_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray)
            End If
            formulaGeneral &= " + " & itk.cultureProtectionChimical_Herbicides_PassageNumber.name

            If itk.cultureProtectionChimical_Insecticides_PassageNumber.value > 0 Then
                tempTimeSpray += itk.cultureProtectionChimical_Insecticides_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray)
            End If
            formulaGeneral &= " + " & itk.cultureProtectionChimical_Insecticides_PassageNumber.name

            If itk.cultureProtectionChimical_Fungicides_PassageNumber.value > 0 Then
                tempTimeSpray += itk.cultureProtectionChimical_Fungicides_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray)
            End If
            formulaGeneral &= " + " & itk.cultureProtectionChimical_Fungicides_PassageNumber.name

            If itk.cultureProtectionChimical_Others_PassageNumber.value > 0 Then
                tempTimeSpray += itk.cultureProtectionChimical_Others_PassageNumber.getMaxValueAndZero(indicatorsResult.passageNumberSpray)
            End If
            formulaGeneral &= " + " & itk.cultureProtectionChimical_Others_PassageNumber.name

            ' Unlike most per-operation fields, this one is assigned every time, so a sum of zero
            ' resets it to zero.
            Me.Time_Pulverisation.value = tempTimeSpray * getParamterTimeValue(currentAlsarenCalcul, "Pulvérisation", indicatorsResult.passageTimeSpray)
            Me.timeProtectionCulturesPulverisation.value = Me.Time_Pulverisation.getMaxValueAndZero(indicatorsResult.passageTimeSpray)
            indicatorsResult.passageTimeSpray.setResultValue(Me.timeProtectionCulturesPulverisation.getMaxValueAndZero(indicatorsResult.passageTimeSpray))
            ' Wraps the summed names in brackets so the formula reads as (count terms) × the spray
            ' time name.
            indicatorsResult.passageTimeSpray.formulaGeneral = "( " & formulaGeneral & " ) * " & Me.Time_Pulverisation.name

            Return calculationSucceded
        End Function


        ''' <summary>
        ''' Sums four groups into passageTimeMecanicalWork: soil preparation, mechanical weeding,
        ''' sowing, and straw grinding. Each group is first stored in its own per-operation fields
        ''' and its public category total. The frequencies are percentages, so they are divided by
        ''' 100 before being multiplied by an operation time, while passage counts are multiplied
        ''' directly.
        ''' </summary>
        Public Function CalculTimeMecanicalWork(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean
            Dim calculationSucceded As Boolean = True
            Dim tempTimeMecanicalWork As Double = 0
            Dim formulaGeneral As String = ""

            ' Rolling is costed only when its switch is on. A frequency of 50 with a rolling time
            ' of 0.8 h/ha gives 50 / 100 × 0.8 = 0.4 h/ha.
            If itk.intermediateCulture_SemisPreparation_SoilWork_Rolling.value.booleanValue Then
                Me.Time_Rouleau.value = itk.intermediateCulture_SemisPreparation_SoilWork_RollingFrequency.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) / 100 * _
                    getParamterTimeValue(currentAlsarenCalcul, "Rouleau", indicatorsResult.passageTimeMecanicalWork)
            End If
            ' The formula records every term, including operations whose switch is off, so it
            ' describes the method rather than the active entries.
            formulaGeneral &= " + " & itk.intermediateCulture_SemisPreparation_SoilWork_RollingFrequency.name & " / 100 * temps Rouleau"

            If itk.intermediateCulture_SemisPreparation_SoilWork_Tillage.value.booleanValue Then
                Me.Time_Labour.value = itk.intermediateCulture_SemisPreparation_SoilWork_TillageFrequency.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) / 100 * _
                    getParamterTimeValue(currentAlsarenCalcul, "Labour", indicatorsResult.passageTimeMecanicalWork)
            End If
            formulaGeneral &= " + " & itk.intermediateCulture_SemisPreparation_SoilWork_TillageFrequency.name & " / 100 * temps Labour"

            ' Superficial work uses a passage count, not a percentage, so there is no division by
            ' 100. For example, 2 passages × 0.5 h/ha = 1.0 h/ha.
            If itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.value > 0 Then
                Me.Time_TravauxSuperficiels.value = itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) * _
                    getParamterTimeValue(currentAlsarenCalcul, "Travail superficiel sans labour", indicatorsResult.passageTimeMecanicalWork)
            End If
            formulaGeneral &= " + " & itk.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.name & " * temps Travaux superficiels"

            If itk.intermediateCulture_SemisPreparation_SoilWork_Unpacking.value.booleanValue Then
                Me.Time_Décompactage.value = itk.intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) / 100 * _
                    getParamterTimeValue(currentAlsarenCalcul, "Décompactage", indicatorsResult.passageTimeMecanicalWork)
            End If
            formulaGeneral &= " + " & itk.intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency.name & " / 100 * temps Décompactage"


            ' The soil-work total is read from the per-operation fields, so a field left over from
            ' an earlier run when its switch is now off is still counted here.
            Me.timeSoilWork.value = Me.Time_Rouleau.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) + Me.Time_Labour.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) + Me.Time_TravauxSuperficiels.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) + Me.Time_Décompactage.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork)

            ' The category total is added through its raw value here, while its parts above are
            ' read through getMaxValueAndZero.
            tempTimeMecanicalWork += Me.timeSoilWork.value


            ' Hoeing, harrowing and rotary-hoe passages each multiply a count by the time for that
            ' tool, and the three results form the mechanical-weeding total.
            If itk.cultureProtectionMecanical_Bineuse_PassageNumber.value > 0 Then
                Me.Time_Bineuse.value = itk.cultureProtectionMecanical_Bineuse_PassageNumber.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) * getParamterTimeValue(currentAlsarenCalcul, "Bineuse", indicatorsResult.passageTimeMecanicalWork)
            End If
            formulaGeneral &= " + " & itk.cultureProtectionMecanical_Bineuse_PassageNumber.name & " * temps Bineuse"

            If itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.value > 0 Then
                Me.Time_HerseEtrille.value = itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) * getParamterTimeValue(currentAlsarenCalcul, "Herse", indicatorsResult.passageTimeMecanicalWork)
            End If
            formulaGeneral &= " + " & itk.cultureProtectionMecanical_HerseEtrille_PassageNumber.name & " * temps Herse étrille"

            If itk.cultureProtectionMecanical_HoueRotative_PassageNumber.value > 0 Then
                Me.Time_HoueRotative.value = itk.cultureProtectionMecanical_HoueRotative_PassageNumber.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) * getParamterTimeValue(currentAlsarenCalcul, "Houe rotative", indicatorsResult.passageTimeMecanicalWork)
            End If
            formulaGeneral &= " + " & itk.cultureProtectionMecanical_HoueRotative_PassageNumber.name & " * temps Houe rotative"

            Me.timeMecanicalWork.value = Me.Time_Bineuse.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) + Me.Time_HerseEtrille.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) + Me.Time_HoueRotative.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork)

            tempTimeMecanicalWork += Me.timeMecanicalWork.value

            'CALCUL Des semis
            If itk.intermediateCulture_Implant_Material.workName <> "sans objet" And itk.intermediateCulture_Implant_Material.workName <> "" Then
                Me.Time_SemisCultureIntermediaire.value = (itk.intermediateCulture_Implant_Material.GetMaxWorkingTimeValueAndZero(indicatorsResult.passageTimeMecanicalWork) * itk.intermediateCulture_Implant_ParametersFrequency.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork)) / 100
                ' Called only for a material that was actually costed, and given the result it
                ' contributes to.
                CheckMobilisingUserParameters(indicatorsResult.passageTimeMecanicalWork, itk.intermediateCulture_Implant_Material)
            End If
            formulaGeneral &= " + " & itk.intermediateCulture_Implant_ParametersFrequency.name & " / 100 * temps matériel culture intermédiaire "

            Dim tempTimeSemiWork As Double


            ' The accumulator is reset before the loop, so each call recomputes the main-crop
            ' sowing time from scratch.
            tempTimeSemiWork = 0.0
            ' Each sowing entry adds its frequency share of its material's working time. Entries
            ' with frequencies 60 and 40 and material times 0.5 and 1.0 h/ha give 0.3 + 0.4 = 0.7
            ' h/ha. An empty list gives 0.
            For Each semi As ItkSemisParameters In itk.principalCultureSemis_itksSemisParameters
                If semi.principalCultureSemis_Material.workName <> "sans objet" And semi.principalCultureSemis_Material.workName <> "" Then
                    tempTimeSemiWork += (semi.principalCultureSemis_CultureFrequency.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) / 100) * semi.principalCultureSemis_Material.GetMaxWorkingTimeValueAndZero(indicatorsResult.passageTimeMecanicalWork)
                    CheckMobilisingUserParameters(indicatorsResult.passageTimeMecanicalWork, semi.principalCultureSemis_Material)
                End If
            Next
            ' Assigned unconditionally, so an itinerary with no costed sowing sets this to 0.
            Me.Time_SemisCulturePrincipale.value = tempTimeSemiWork
            formulaGeneral &= " + somme de (fréquence X temps travail matériel sélectionné) pour chaque semis renseigné"
            Me.timeSemis.value = Me.Time_SemisCultureIntermediaire.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) + Me.Time_SemisCulturePrincipale.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork)

            tempTimeMecanicalWork += Me.timeSemis.value

            ' Straw grinding is added last and goes straight into the mechanical total, with no
            ' public category of its own.
            If itk.intermediateCulture_PostHarvest_GrindingStraw.value.booleanValue Then
                Me.Time_BroyagePaillesChaumes.value = itk.intermediateCulture_PostHarvest_GrindingStrawFrequency.getMaxValueAndZero(indicatorsResult.passageTimeMecanicalWork) / 100 * getParamterTimeValue(currentAlsarenCalcul, "Broyage", indicatorsResult.passageTimeMecanicalWork)
            End If
            formulaGeneral &= " + " & itk.intermediateCulture_PostHarvest_GrindingStrawFrequency.name & " / 100 * temps Broyage "

            tempTimeMecanicalWork += Me.Time_BroyagePaillesChaumes.value

            ' Publishes the mechanical total and its formula. CalculTimeTotal reads both back, so
            ' this must happen before that method runs.
            indicatorsResult.passageTimeMecanicalWork.setResultValue(tempTimeMecanicalWork)
            indicatorsResult.passageTimeMecanicalWork.formulaGeneral = formulaGeneral
            Return calculationSucceded


        End Function

        ''' <summary>
        ''' Builds the overall passage time. It starts from the mechanical-work and spray results
        ''' already stored in indicatorsResult and adds fertilisation and harvest times computed
        ''' here. Values are read against passageTime, and the combined total and formula are
        ''' written to passageTime.
        ''' </summary>
        Public Function CalculTimeTotal(ByRef indicatorsResult As IndicatorsResult, ByRef currentAlsarenCulturalSystem As CultureSystem, ByRef itk As Itk, ByRef currentAlsarenCalcul As AlsarenCalcul) As Boolean
            Dim calculationSucceded As Boolean = True
            Dim tempPassageTime As Double = 0
            Dim formulaGeneral As String = ""
            Dim tempTimeRecolt As Double
            Dim tempItkRecolteParameters As ItkRecolteParameters


            ' Reads the earlier results through getResultValue, passing passageNumber. If
            ' CalculTimeMecanicalWork or CalculTimeSpray has not run yet, whatever those results
            ' already hold is used.
            tempPassageTime += indicatorsResult.passageTimeMecanicalWork.getResultValue(indicatorsResult.passageNumber)
            ' The mechanical formula is copied as it is and already begins with " + ", so the
            ' combined formula starts with that separator too.
            formulaGeneral &= indicatorsResult.passageTimeMecanicalWork.formulaGeneral
            tempPassageTime += indicatorsResult.passageTimeSpray.getResultValue(indicatorsResult.passageNumber)
            formulaGeneral &= " + " & indicatorsResult.passageTimeSpray.formulaGeneral

            ' Each fertiliser type multiplies its application count by the spreading time for that
            ' type. For example, 2 mineral applications × 0.25 h/ha = 0.5 h/ha. A count of zero or
            ' less leaves the field unchanged.
            If itk.fertilizerMineral_ImputNumber.value > 0 Then
                Me.Time_FertilisationMinerale.value = itk.fertilizerMineral_ImputNumber.getMaxValueAndZero(indicatorsResult.passageTime) * Me.getParamterTimeValue(currentAlsarenCalcul, "Epandage engrais minéral", indicatorsResult.passageTime)
            End If
            formulaGeneral &= " + " & itk.fertilizerMineral_ImputNumber.name & " * temps Epandage engrais minéral"

            If itk.fertilizerOrganical_ImputNumberFumier.value > 0 Then
                Me.Time_FertilisationFumier.value = itk.fertilizerOrganical_ImputNumberFumier.getMaxValueAndZero(indicatorsResult.passageTime) * Me.getParamterTimeValue(currentAlsarenCalcul, "Epandage fumier", indicatorsResult.passageTime)
            End If
            formulaGeneral &= " + " & itk.fertilizerOrganical_ImputNumberFumier.name & " * temps Epandage fumier"

            If itk.fertilizerOrganical_ImputNumberLisier.value > 0 Then
                Me.Time_FertilisationLisier.value = itk.fertilizerOrganical_ImputNumberLisier.getMaxValueAndZero(indicatorsResult.passageTime) * Me.getParamterTimeValue(currentAlsarenCalcul, "Epandage lisier", indicatorsResult.passageTime)
            End If
            formulaGeneral &= " + " & itk.fertilizerOrganical_ImputNumberLisier.name & " * temps Epandage lisier"

            ' The fertilisation total sums the three spreading times, including any value left
            ' over from an earlier run when a count is now zero.
            Me.timeFertilisation.value = Me.Time_FertilisationMinerale.getMaxValueAndZero(indicatorsResult.passageTime) + Me.Time_FertilisationFumier.getMaxValueAndZero(indicatorsResult.passageTime) + Me.Time_FertilisationLisier.getMaxValueAndZero(indicatorsResult.passageTime)
            tempPassageTime += Me.timeFertilisation.value

            'Calcul des récoltes

            tempTimeRecolt = 0.0
            ' Each harvest entry with a chosen material adds its frequency percentage of that
            ' material's working time, in the same way as the sowing loop. Entries without a
            ' material are skipped.
            For Each tempItkRecolteParameters In itk.harvest_Recolts
                If tempItkRecolteParameters.harvest_Material.workName <> "sans objet" And tempItkRecolteParameters.harvest_Material.workName <> "" Then
                    tempTimeRecolt += (tempItkRecolteParameters.harvest_CultureFrequency.getMaxValueAndZero(indicatorsResult.passageTime) / 100) * tempItkRecolteParameters.harvest_Material.GetMaxWorkingTimeValueAndZero(indicatorsResult.passageTime)
                    Me.CheckMobilisingUserParameters(indicatorsResult.passageTime, tempItkRecolteParameters.harvest_Material)
                End If
            Next

            ' The harvest sums and the three multi-year counts are assigned every time, so none of
            ' them keeps an earlier value.
            Me.Time_RecolteCulture.value = tempTimeRecolt
            ' Mowing, hay and silage use counts multiplied by their operation times, with no
            ' percentage division. For example, 3 mowings × 0.4 h/ha = 1.2 h/ha.
            Me.Time_FaucheEntretien.value = itk.harvestMultiAnnual_MowingNumber.getMaxValueAndZero(indicatorsResult.passageTime) * Me.getParamterTimeValue(currentAlsarenCalcul, "Fauche/entretien", indicatorsResult.passageTime)
            Me.Time_RecolteFoin.value = itk.harvestMultiAnnual_HayNumber.getMaxValueAndZero(indicatorsResult.passageTime) * Me.getParamterTimeValue(currentAlsarenCalcul, "Récolte 'foin'", indicatorsResult.passageTime)
            Me.Time_RecolteEnsilage.value = itk.harvestMultiAnnual_SilageNumber.getMaxValueAndZero(indicatorsResult.passageTime) * Me.getParamterTimeValue(currentAlsarenCalcul, "Récolte 'ensilage'", indicatorsResult.passageTime)


            ' The harvest formula is appended after the values are computed, but its terms follow
            ' the same order as the sum on the next lines.
            formulaGeneral &= " + Somme de (fréquence X temps de travail matériel sélectionné) pour chaque récolte renseignée"
            formulaGeneral &= " + " & itk.harvestMultiAnnual_MowingNumber.name & " * Fauche/entretien"
            formulaGeneral &= " + " & itk.harvestMultiAnnual_HayNumber.name & " * Récolte 'foin'"
            formulaGeneral &= " + " & itk.harvestMultiAnnual_SilageNumber.name & " * Récolte 'ensilage'"
            ' The harvest total combines crop harvests with the three multi-year operations before
            ' it is added to the overall time.
            Me.timeRecolt.value = Me.Time_RecolteCulture.getMaxValueAndZero(indicatorsResult.passageTime) + Me.Time_FaucheEntretien.getMaxValueAndZero(indicatorsResult.passageTime) + Me.Time_RecolteFoin.getMaxValueAndZero(indicatorsResult.passageTime) + Me.Time_RecolteEnsilage.getMaxValueAndZero(indicatorsResult.passageTime)

            tempPassageTime += Me.timeRecolt.value

            ' The overall result therefore equals mechanical work plus spraying plus fertilisation
            ' plus harvest. For example, 2.0 + 1.5 + 0.5 + 1.9 = 5.9 h/ha.
            indicatorsResult.passageTime.setResultValue(tempPassageTime)
            indicatorsResult.passageTime.formulaGeneral = formulaGeneral
            Return calculationSucceded

        End Function

#End Region

    End Class
End Namespace
