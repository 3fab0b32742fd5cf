' Holds a culture system: a name, an ordered list of Itk objects and an averaged IndicatorsResult
' derived from them, saved and loaded as XML through XmlSerializer. Most methods walk itkList in
' order and fold a per-itk answer into one value: the validations AND together each itk's checks,
' getCultureNameList joins itk names into a chain, and getTalbezoValidationSentence gathers text
' from itks flagged as user-modified. ActualizeItksWithUserparameters looks up each itk's cultures
' and work materials by name in an AlsarenParameters and, when asked, swaps in the objects it
' finds. averageIndicatorsResult holds averages only after CalculateAlsarenIndicators has run,
' because that method first computes every itk's results and only then replaces the field with
' their per-indicator means.
Imports System.IO
Imports System.Xml.Serialization

Namespace Data
''' <summary>
''' XmlSerializer writes the public fields of this class and builds instances through the empty
''' public constructor when loading.
''' </summary>
<Serializable()> Public Class CultureSystem

    ''' <summary>
    ''' Left empty because the field initializers set every default; XmlSerializer needs a public
    ''' parameterless constructor to create instances on load.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' XmlElement on a list writes each Itk as a repeated element directly under the culture
    ''' system, with no wrapping element. List order survives a save and load, and every walk below
    ''' relies on that order, the name chain included.
    ''' </summary>
    <XmlElement(Type:=GetType(Itk))>
    Public itkList As List(Of Itk) = New List(Of Itk)
    ''' <summary>
    ''' Replaced as a whole by CalculateAlsarenIndicators. Until that runs, it holds a fresh
    ''' IndicatorsResult and not averages.
    ''' </summary>
    Public averageIndicatorsResult As IndicatorsResult = New IndicatorsResult
    ''' <summary>
    ''' Public and serialized, so its value survives a save and load; no method of this class reads
    ''' it.
    ''' </summary>
    Public isCultureSystemRef As Boolean = False

    ''' <summary>
    ''' Returned by getName and shown in the header line built by getTalbezoValidationSentence; it
    ''' stays empty until set.
    ''' </summary>
    Public name As String = ""

    ''' <summary>
    ''' Both price contexts are public fields, so they are saved to XML along with the itks.
    ''' </summary>
    Public priceContextImputs As ParameterString = New ParameterString("Contexte de prix d'achat des intrants", "", "", True)
    Public priceContextHarvestSell As ParameterString = New ParameterString("Contexte de prix de vente de la récolte", "", "", True)
    Public observations As String = ""

    Public Function getName() As String
        Return name
    End Function

    ''' <summary>
    ''' Returns True only when no itk has userParametersModified set. The loop keeps scanning after
    ''' a hit, but the answer can only fall to False, and an empty itkList gives True. The itks that
    ''' make it False are exactly the ones whose text getTalbezoValidationSentence gathers.
    ''' </summary>
    Public Function getTalbezoValidationUserModification() As Boolean
        Dim result As Boolean = True
        For Each itk As Itk In itkList
            If itk.userParametersModified Then
                result = False
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Builds a framed header from the system name and the arrow chain of getCultureNameList, then
    ''' appends, in list order, the sentence of each itk flagged userParametersModified. When no itk
    ''' is flagged, the header lines still come back, so the result is never empty.
    ''' </summary>
    Public Function getTalbezoValidationSentence() As String

        'This phrase represents the phrase that will be sent for validation to force a CR when the culture system replace a reference culture system
        '-----------------------------------------------------------------------------
        'Système de culture : SdC1 (Ble -> Orge -> Colza ) created as reference -> replaced by user
        'Modifications : 
        'SdC1, Itk1 (Semis Ble) -> 
        '-----------------------------------------------------------------------------

        Dim phrase As String = " ---------------------------------------------------------------------------------" + vbCrLf
        phrase += "------------------ " + name + " (" + Me.getCultureNameList + ") ----------------------" + vbCrLf
        phrase += " ---------------------------------------------------------------------------------" + vbCrLf + vbCrLf
        For Each itk As Itk In itkList
            If itk.userParametersModified Then
                phrase += itk.getSentenceDetectedUserInformations
            End If
        Next
        Return phrase
    End Function

    ''' <summary>
    ''' Checks that every named culture, intermediate culture and work material used by the itks
    ''' exists in alsarenParemeters. It returns "" when all are found, otherwise one French line per
    ''' missing name.
    ''' </summary>
    Public Function ActualizeItksWithUserparameters(ByRef alsarenParemeters As AlsarenParameters, changeParameters As Boolean) As String

        ' When changeParameters is True, each name that is found replaces the itk's current object
        ' with the one returned by the lookup. A missing name leaves the current object in place
        ' and adds a message. The scan goes on over all itks, so one call reports every miss.
        ' Example: if the second itk's harvest material X is missing, the result holds one line
        ' naming X with "(2 ème itk)".
        Dim result As String = ""
        Dim continue_ As Boolean = True
        ' One-based position of the current itk, used only in the messages and incremented at the
        ' end of each outer pass.
        Dim compteurItk As Integer = 1
        For Each itk As Itk In itkList

            For Each itkSemis As ItkSemisParameters In itk.principalCultureSemis_itksSemisParameters
                ' Cultures with an empty name are skipped. Unlike the material checks, this test
                ' does not exclude "sans objet", so that value would be looked up like any other
                ' name.
                If itkSemis.cultureParameters.name <> "" Then
                    ' On success the same lookup runs twice: once to test and once to assign.
                    If alsarenParemeters.getCultureParameters(itkSemis.cultureParameters.name) Is Nothing Then
                        continue_ = False
                        result += "- un problème est survenu, la culture " + itkSemis.cultureParameters.name + " (" & compteurItk & " ème itk), n'est pas présente dans les paramètres utilisateur" + vbCrLf
                    Else
                        If changeParameters Then
                            itkSemis.cultureParameters = alsarenParemeters.getCultureParameters(itkSemis.cultureParameters.name)
                        End If
                    End If
                End If
            Next

            ' Each itk has a single intermediate culture slot, checked only when its name is
            ' non-empty.
            If itk.intermediateCulture_Implant_Parameters.name <> "" Then
                If alsarenParemeters.getIntermediateCultureParameters(itk.intermediateCulture_Implant_Parameters.name) Is Nothing Then
                    continue_ = False
                    result += "- un problème est survenu, l'interculture " + itk.intermediateCulture_Implant_Parameters.name + " (" & compteurItk & " ème itk), n'est pas présente dans les paramètres utilisateur" + vbCrLf
                Else
                    If changeParameters Then
                        itk.intermediateCulture_Implant_Parameters = alsarenParemeters.getIntermediateCultureParameters(itk.intermediateCulture_Implant_Parameters.name)
                    End If
                End If
            End If

            For Each itkHarvest As ItkRecolteParameters In itk.harvest_Recolts
                ' Material names "" and "sans objet" are skipped and never looked up. And
                ' evaluates both comparisons, which changes nothing here since neither has side
                ' effects.
                If itkHarvest.harvest_Material.workName <> "" And itkHarvest.harvest_Material.workName <> "sans objet" Then
                    If alsarenParemeters.getMaterialWorkParameters(itkHarvest.harvest_Material.workName) Is Nothing Then
                        continue_ = False
                        result += "- un problème est survenu, le matériel de récolte " + itkHarvest.harvest_Material.workName + " de l'itk : " + itk.itkName.getValue + " (" & compteurItk & " ème itk), n'est pas présent dans les paramètres utilisateur" + vbCrLf
                    Else
                        If changeParameters Then
                            itkHarvest.harvest_Material = alsarenParemeters.getMaterialWorkParameters(itkHarvest.harvest_Material.workName)
                        End If
                    End If
                End If
            Next

            If itk.intermediateCulture_Implant_Material.workName <> "" And itk.intermediateCulture_Implant_Material.workName <> "sans objet" Then
                If alsarenParemeters.getMaterialWorkParameters(itk.intermediateCulture_Implant_Material.workName) Is Nothing Then
                    continue_ = False
                    result += "- un problème est survenu, le matériel de plantation de la culture intermédiaire " + itk.intermediateCulture_Implant_Material.workName + " de l'itk : " + itk.itkName.getValue + " (" & compteurItk & " ème itk), n'est pas présent dans les paramètres utilisateur" + vbCrLf
                Else
                    If changeParameters Then
                        itk.intermediateCulture_Implant_Material = alsarenParemeters.getMaterialWorkParameters(itk.intermediateCulture_Implant_Material.workName)
                    End If
                End If
            End If

            ' Sowing materials are checked in a second pass over the same sowing entries. Their
            ' messages therefore follow the harvest and intercrop-implant messages of the same
            ' itk.
            For Each itkSemis As ItkSemisParameters In itk.principalCultureSemis_itksSemisParameters
                If itkSemis.principalCultureSemis_Material.workName <> "" And itkSemis.principalCultureSemis_Material.workName <> "sans objet" Then
                    If alsarenParemeters.getMaterialWorkParameters(itkSemis.principalCultureSemis_Material.workName) Is Nothing Then
                        continue_ = False
                        result += "- un problème est survenu, le matériel de semis de la culture principale " + itkSemis.principalCultureSemis_Material.workName + " de l'itk : " + itk.itkName.getValue + " (" & compteurItk & " ème itk), n'est pas présent dans les paramètres utilisateur" + vbCrLf
                    Else
                        If changeParameters Then
                            itkSemis.principalCultureSemis_Material = alsarenParemeters.getMaterialWorkParameters(itkSemis.principalCultureSemis_Material.workName)
                        End If

                    End If
                End If
            Next

            compteurItk = compteurItk + 1

        Next

        ' continue_ turns False exactly when a line is appended, so this reset only confirms the
        ' empty result when nothing was missing.
        If continue_ Then
            result = ""
        End If

        Return result

    End Function

    ''' <summary>
    ''' Joins itkName values in list order with " -&gt; " and leaves the arrow off the last one.
    ''' Itks named A, B and C give "A -&gt; B -&gt; C", a single itk gives just its name, and an
    ''' empty list gives "".
    ''' </summary>
    Public Function getCultureNameList() As String
        Dim result As String = ""
        Dim count As Integer = 0
        For Each itk As Itk In itkList
            ' The running count identifies the last element by its index, so it alone gets no
            ' trailing arrow.
            If count = (itkList.Count - 1) Then
                result += itk.itkName.getValue
            Else
                result += itk.itkName.getValue + " -> "
            End If
            count = count + 1
        Next
        Return result
    End Function
    Public Sub setIsCultureSystemRef(isCultureSystemRef As Boolean)
        Me.isCultureSystemRef = isCultureSystemRef
    End Sub

    ''' <summary>
    ''' Maps a French category label to one of the per-category checks below. The label must match
    ''' exactly; any other label returns True without checking anything.
    ''' </summary>
    Public Function getValidation(categorieName As String) As Boolean

        Dim result As Boolean = True
        If categorieName = "Mode de gestion interculture" Then
            result = Me.getIntercultureManagementValidation
        ElseIf categorieName = "Semis de la culture principale" Then
            result = Me.getSemisCulturePrincipalValidation
        ElseIf categorieName = "Fertilisation" Then
            result = Me.getFertilisationValidation
        ElseIf categorieName = "Protection des cultures" Then
            result = Me.getCultureProtectionValidation
        ElseIf categorieName = "Irrigation" Then
            result = Me.getIrrigationValidation
        ElseIf categorieName = "Récolte" Then
            result = Me.getHarvestValidation
        End If
        Return result
    End Function
    ''' <summary>
    ''' Like each per-category check below, this ANDs one Itk check over all itks. The loop never
    ''' stops early, so every itk's check is called even after a failure, and an empty list gives
    ''' True.
    ''' </summary>
    Public Function getCulturalSystemValidation() As Boolean
        Dim result As Boolean = True

        For Each itk As Itk In Me.itkList
            If itk.getItkValidation = False Then
                result = False
            End If
        Next
        Return result
    End Function
    ''' <summary>
    ''' Same fold as getCulturalSystemValidation, applied to each itk's intermediate culture check;
    ''' the next four functions repeat it for sowing, fertilisation, protection, irrigation and
    ''' harvest.
    ''' </summary>
    Public Function getIntercultureManagementValidation() As Boolean
        Dim result As Boolean = True

        For Each itk As Itk In Me.itkList
            If itk.getIntermediateCultureValidation = False Then
                result = False
            End If
        Next
        Return result
    End Function
    Public Function getSemisCulturePrincipalValidation() As Boolean
        Dim result As Boolean = True

        For Each itk As Itk In Me.itkList
            If itk.getSemisPrincipalCultureValidation = False Then
                result = False
            End If
        Next
        Return result
    End Function
    Public Function getFertilisationValidation() As Boolean
        Dim result As Boolean = True

        For Each itk As Itk In Me.itkList
            If itk.getFertilisationValidation = False Then
                result = False
            End If
        Next
        Return result
    End Function
    Public Function getCultureProtectionValidation() As Boolean
        Dim result As Boolean = True

        For Each itk As Itk In Me.itkList
            If itk.getCultureProtectionValidation = False Then
                result = False
            End If
        Next
        Return result
    End Function
    Public Function getIrrigationValidation() As Boolean
        Dim result As Boolean = True

        For Each itk As Itk In Me.itkList
            If itk.getIrrigationValidation = False Then
                result = False
            End If
        Next
        Return result
    End Function
    Public Function getHarvestValidation() As Boolean
        Dim result As Boolean = True

        For Each itk As Itk In Me.itkList
            If itk.getHarvestValidation = False Then
                result = False
            End If
        Next
        Return result
    End Function
    ''' <summary>
    ''' Each itk receives alsarenCalcul and this culture system. The method returns False if any itk
    ''' calculation reports failure, yet the averages are still recomputed and stored from whatever
    ''' each itk then holds.
    ''' </summary>
    Public Function CalculateAlsarenIndicators(ByRef alsarenCalcul As AlsarenCalcul) As Boolean
        Dim result As Boolean = True
        For Each itk As Itk In Me.itkList
            'Utiliser une variable au lieu d'appeler tout de suite le résultat, sinon effet de bord
            Dim itkCalcul As Boolean = itk.CalculateItkIndicatorsResult(alsarenCalcul, Me)
            ' Storing the call's result before testing it keeps the calculation running for every
            ' itk. Folding the call into an AndAlso with result would skip the remaining itks once
            ' result became False.
            If itkCalcul = False Then
                result = False
            End If
            ' Called after each itk's calculation, whether that calculation succeeded or not.
            itk.setItkUserModification()
        Next
        'Calcul des moyennes des indicateurs de performance de tous les itks
        Dim averageIndicatorsResult = CalculAverageIndicatorResults()
        ' Assigned only after the loop, because the averages read each itk's itkResults, which the
        ' calculations above have just refreshed. The previous averageIndicatorsResult object is
        ' replaced, not updated.
        Me.averageIndicatorsResult = averageIndicatorsResult
        Return result
    End Function

    ''' <summary>
    ''' Builds a new IndicatorsResult in which each listed indicator is the plain mean of the
    ''' matching itk indicator over itkList. Each value is summed across itks, then divided by
    ''' itkList.Count: IFTtotal values 1.5, 2.0 and 2.5 sum to 6.0 and average to 2.0. An
    ''' indicator's mobilizingUserParameters becomes True if any itk's matching indicator has it
    ''' set; otherwise it keeps the new object's default.
    ''' </summary>
    Public Function CalculAverageIndicatorResults() As IndicatorsResult

        Dim averageResults As IndicatorsResult = New IndicatorsResult
        Dim result As Boolean = True
        ' Each sum starts from zero so the loop can accumulate through a read followed by a write.
        averageResults.seedTreatment.setResultValue(0)
        averageResults.IFTtotal.setResultValue(0)
        averageResults.IFTherbicides.setResultValue(0)
        averageResults.IFTinsecticides.setResultValue(0)
        averageResults.IFTfungicides.setResultValue(0)
        averageResults.IFTothers.setResultValue(0)
        averageResults.energyCost.setResultValue(0)
        averageResults.energyEfficience.setResultValue(0)
        averageResults.resultBascule.setResultValue(0)
        averageResults.productGross.setResultValue(0)
        averageResults.chargeOperational.setResultValue(0)
        averageResults.chargePhytoHerbicides.setResultValue(0)
        averageResults.chargePhytoInsecticides.setResultValue(0)
        averageResults.chargePhytoFungicides.setResultValue(0)
        averageResults.chargePhytoOthers.setResultValue(0)
        averageResults.chargeBiologique.setResultValue(0)
        averageResults.chargeFertilizers.setResultValue(0)
        averageResults.chargeSeeds.setResultValue(0)
        averageResults.chargeMecanicalAndLabor.setResultValue(0)
        averageResults.marginBrute.setResultValue(0)
        averageResults.marginDirect.setResultValue(0)
        averageResults.passageNumber.setResultValue(0)
        averageResults.passageNumberSpray.setResultValue(0)
        averageResults.passageNumberMecanicalWork.setResultValue(0)
        averageResults.passageTime.setResultValue(0)
        averageResults.passageTimeSpray.setResultValue(0)
        averageResults.passageNumberMecanicalWork.setResultValue(0)
        ' The loop only sums; dividing afterwards gives every itk the same weight in the mean.
        For Each itk As Itk In Me.itkList

            ' The flag is an OR across itks: once set to True, nothing in this loop clears it.
            If itk.itkResults.seedTreatment.mobilizingUserParameters Then
                averageResults.seedTreatment.mobilizingUserParameters = True
            End If
            averageResults.seedTreatment.setResultValue(averageResults.seedTreatment.getResultValue + itk.itkResults.seedTreatment.getResultValue)

            If itk.itkResults.IFTtotal.mobilizingUserParameters Then
                averageResults.IFTtotal.mobilizingUserParameters = True
            End If
            averageResults.IFTtotal.setResultValue(averageResults.IFTtotal.getResultValue + itk.itkResults.IFTtotal.getResultValue)

            If itk.itkResults.IFTherbicides.mobilizingUserParameters Then
                averageResults.IFTherbicides.mobilizingUserParameters = True
            End If
            averageResults.IFTherbicides.setResultValue(averageResults.IFTherbicides.getResultValue + itk.itkResults.IFTherbicides.getResultValue)

            If itk.itkResults.IFTinsecticides.mobilizingUserParameters Then
                averageResults.IFTinsecticides.mobilizingUserParameters = True
            End If
            averageResults.IFTinsecticides.setResultValue(averageResults.IFTinsecticides.getResultValue + itk.itkResults.IFTinsecticides.getResultValue)

            If itk.itkResults.IFTfungicides.mobilizingUserParameters Then
                averageResults.IFTfungicides.mobilizingUserParameters = True
            End If
            averageResults.IFTfungicides.setResultValue(averageResults.IFTfungicides.getResultValue + itk.itkResults.IFTfungicides.getResultValue)

            If itk.itkResults.IFTothers.mobilizingUserParameters Then
                averageResults.IFTothers.mobilizingUserParameters = True
            End If
            averageResults.IFTothers.setResultValue(averageResults.IFTothers.getResultValue + itk.itkResults.IFTothers.getResultValue)

            If itk.itkResults.energyCost.mobilizingUserParameters Then
                averageResults.energyCost.mobilizingUserParameters = True
            End If
            averageResults.energyCost.setResultValue(averageResults.energyCost.getResultValue + itk.itkResults.energyCost.getResultValue)


            If itk.itkResults.energyEfficience.mobilizingUserParameters Then
                averageResults.energyEfficience.mobilizingUserParameters = True
            End If
            averageResults.energyEfficience.setResultValue(averageResults.energyEfficience.getResultValue + itk.itkResults.energyEfficience.getResultValue)

            If itk.itkResults.resultBascule.mobilizingUserParameters Then
                averageResults.resultBascule.mobilizingUserParameters = True
            End If
            averageResults.resultBascule.setResultValue(averageResults.resultBascule.getResultValue + itk.itkResults.resultBascule.getResultValue)

            If itk.itkResults.productGross.mobilizingUserParameters Then
                averageResults.productGross.mobilizingUserParameters = True
            End If
            averageResults.productGross.setResultValue(averageResults.productGross.getResultValue + itk.itkResults.productGross.getResultValue)

            If itk.itkResults.chargeOperational.mobilizingUserParameters Then
                averageResults.chargeOperational.mobilizingUserParameters = True
            End If
            averageResults.chargeOperational.setResultValue(averageResults.chargeOperational.getResultValue + itk.itkResults.chargeOperational.getResultValue)

            If itk.itkResults.chargePhytoHerbicides.mobilizingUserParameters Then
                averageResults.chargePhytoHerbicides.mobilizingUserParameters = True
            End If
            averageResults.chargePhytoHerbicides.setResultValue(averageResults.chargePhytoHerbicides.getResultValue + itk.itkResults.chargePhytoHerbicides.getResultValue)

            If itk.itkResults.chargePhytoInsecticides.mobilizingUserParameters Then
                averageResults.chargePhytoInsecticides.mobilizingUserParameters = True
            End If
            averageResults.chargePhytoInsecticides.setResultValue(averageResults.chargePhytoInsecticides.getResultValue + itk.itkResults.chargePhytoInsecticides.getResultValue)

            If itk.itkResults.chargePhytoFungicides.mobilizingUserParameters Then
                averageResults.chargePhytoFungicides.mobilizingUserParameters = True
            End If
            averageResults.chargePhytoFungicides.setResultValue(averageResults.chargePhytoFungicides.getResultValue + itk.itkResults.chargePhytoFungicides.getResultValue)

            If itk.itkResults.chargePhytoOthers.mobilizingUserParameters Then
                averageResults.chargePhytoOthers.mobilizingUserParameters = True
            End If
            averageResults.chargePhytoOthers.setResultValue(averageResults.chargePhytoOthers.getResultValue + itk.itkResults.chargePhytoOthers.getResultValue)

            If itk.itkResults.chargeBiologique.mobilizingUserParameters Then
                averageResults.chargeBiologique.mobilizingUserParameters = True
            End If
            averageResults.chargeBiologique.setResultValue(averageResults.chargeBiologique.getResultValue + itk.itkResults.chargeBiologique.getResultValue)

            If itk.itkResults.chargeFertilizers.mobilizingUserParameters Then
                averageResults.chargeFertilizers.mobilizingUserParameters = True
            End If
            averageResults.chargeFertilizers.setResultValue(averageResults.chargeFertilizers.getResultValue + itk.itkResults.chargeFertilizers.getResultValue)

            If itk.itkResults.chargeSeeds.mobilizingUserParameters Then
                averageResults.chargeSeeds.mobilizingUserParameters = True
            End If
            averageResults.chargeSeeds.setResultValue(averageResults.chargeSeeds.getResultValue + itk.itkResults.chargeSeeds.getResultValue)

            If itk.itkResults.chargeMecanicalAndLabor.mobilizingUserParameters Then
                averageResults.chargeMecanicalAndLabor.mobilizingUserParameters = True
            End If
            averageResults.chargeMecanicalAndLabor.setResultValue(averageResults.chargeMecanicalAndLabor.getResultValue + itk.itkResults.chargeMecanicalAndLabor.getResultValue)

            If itk.itkResults.marginBrute.mobilizingUserParameters Then
                averageResults.marginBrute.mobilizingUserParameters = True
            End If
            averageResults.marginBrute.setResultValue(averageResults.marginBrute.getResultValue + itk.itkResults.marginBrute.getResultValue)

            If itk.itkResults.marginDirect.mobilizingUserParameters Then
                averageResults.marginDirect.mobilizingUserParameters = True
            End If
            averageResults.marginDirect.setResultValue(averageResults.marginDirect.getResultValue + itk.itkResults.marginDirect.getResultValue)

            If itk.itkResults.passageNumber.mobilizingUserParameters Then
                averageResults.passageNumber.mobilizingUserParameters = True
            End If
            averageResults.passageNumber.setResultValue(averageResults.passageNumber.getResultValue + itk.itkResults.passageNumber.getResultValue)

            If itk.itkResults.passageNumberSpray.mobilizingUserParameters Then
                averageResults.passageNumberSpray.mobilizingUserParameters = True
            End If
            averageResults.passageNumberSpray.setResultValue(averageResults.passageNumberSpray.getResultValue + itk.itkResults.passageNumberSpray.getResultValue)

            If itk.itkResults.passageNumberMecanicalWork.mobilizingUserParameters Then
                averageResults.passageNumberMecanicalWork.mobilizingUserParameters = True
            End If
            averageResults.passageNumberMecanicalWork.setResultValue(averageResults.passageNumberMecanicalWork.getResultValue + itk.itkResults.passageNumberMecanicalWork.getResultValue)

            If itk.itkResults.passageTime.mobilizingUserParameters Then
                averageResults.passageTime.mobilizingUserParameters = True
            End If
            averageResults.passageTime.setResultValue(averageResults.passageTime.getResultValue + itk.itkResults.passageTime.getResultValue)

            If itk.itkResults.passageTimeSpray.mobilizingUserParameters Then
                averageResults.passageTimeSpray.mobilizingUserParameters = True
            End If
            averageResults.passageTimeSpray.setResultValue(averageResults.passageTimeSpray.getResultValue + itk.itkResults.passageTimeSpray.getResultValue)

            If itk.itkResults.passageTimeMecanicalWork.mobilizingUserParameters Then
                averageResults.passageTimeMecanicalWork.mobilizingUserParameters = True
            End If
            averageResults.passageTimeMecanicalWork.setResultValue(averageResults.passageTimeMecanicalWork.getResultValue + itk.itkResults.passageTimeMecanicalWork.getResultValue)

        Next
        ' Dividing each sum by the itk count turns it into the mean stored in the returned object.
        averageResults.seedTreatment.setResultValue(averageResults.seedTreatment.getResultValue / Me.itkList.Count)
        averageResults.IFTtotal.setResultValue(averageResults.IFTtotal.getResultValue / Me.itkList.Count)
        averageResults.IFTherbicides.setResultValue(averageResults.IFTherbicides.getResultValue / Me.itkList.Count)
        averageResults.IFTinsecticides.setResultValue(averageResults.IFTinsecticides.getResultValue / Me.itkList.Count)
        averageResults.IFTfungicides.setResultValue(averageResults.IFTfungicides.getResultValue / Me.itkList.Count)
        averageResults.IFTothers.setResultValue(averageResults.IFTothers.getResultValue / Me.itkList.Count)
        averageResults.energyCost.setResultValue(averageResults.energyCost.getResultValue / Me.itkList.Count)
        averageResults.energyEfficience.setResultValue(averageResults.energyEfficience.getResultValue / Me.itkList.Count)
        averageResults.resultBascule.setResultValue(averageResults.resultBascule.getResultValue / Me.itkList.Count)
        averageResults.productGross.setResultValue(averageResults.productGross.getResultValue / Me.itkList.Count)
        averageResults.chargeOperational.setResultValue(averageResults.chargeOperational.getResultValue / Me.itkList.Count)
        averageResults.chargePhytoHerbicides.setResultValue(averageResults.chargePhytoHerbicides.getResultValue / Me.itkList.Count)
        averageResults.chargePhytoInsecticides.setResultValue(averageResults.chargePhytoInsecticides.getResultValue / Me.itkList.Count)
        averageResults.chargePhytoFungicides.setResultValue(averageResults.chargePhytoFungicides.getResultValue / Me.itkList.Count)
        averageResults.chargePhytoOthers.setResultValue(averageResults.chargePhytoOthers.getResultValue / Me.itkList.Count)
        averageResults.chargeBiologique.setResultValue(averageResults.chargeBiologique.getResultValue / Me.itkList.Count)
        averageResults.chargeFertilizers.setResultValue(averageResults.chargeFertilizers.getResultValue / Me.itkList.Count)
        averageResults.chargeSeeds.setResultValue(averageResults.chargeSeeds.getResultValue / Me.itkList.Count)
        averageResults.chargeMecanicalAndLabor.setResultValue(averageResults.chargeMecanicalAndLabor.getResultValue / Me.itkList.Count)
        averageResults.marginBrute.setResultValue(averageResults.marginBrute.getResultValue / Me.itkList.Count)
        averageResults.marginDirect.setResultValue(averageResults.marginDirect.getResultValue / Me.itkList.Count)
        averageResults.passageNumber.setResultValue(averageResults.passageNumber.getResultValue / Me.itkList.Count)
        averageResults.passageNumberSpray.setResultValue(averageResults.passageNumberSpray.getResultValue / Me.itkList.Count)
        averageResults.passageNumberMecanicalWork.setResultValue(averageResults.passageNumberMecanicalWork.getResultValue / Me.itkList.Count)
        averageResults.passageTime.setResultValue(averageResults.passageTime.getResultValue / Me.itkList.Count)
        averageResults.passageTimeSpray.setResultValue(averageResults.passageTimeSpray.getResultValue / Me.itkList.Count)
        averageResults.passageTimeMecanicalWork.setResultValue(averageResults.passageTimeMecanicalWork.getResultValue / Me.itkList.Count)
        Return averageResults
    End Function
    ''' <summary>
    ''' Writes this object as XML to the given path, overwriting the file. Only public fields and
    ''' properties are written. On failure it shows a message box and returns False.
    ''' </summary>
    Public Function serialiser(file As String) As Boolean

        ' The serializer is built for CultureSystem, so nested public members such as the Itk list
        ' and IndicatorsResult are written through it as well.
        Dim serializer As XmlSerializer = New XmlSerializer(GetType(CultureSystem))
        Try
            ' A StreamWriter opened on a path creates the file or truncates an existing one; Using
            ' closes it even when Serialize throws.
            Using sourceStream As TextWriter = New StreamWriter(file)
                serializer.Serialize(sourceStream, Me)
            End Using
        Catch
            ' The bare Catch turns any error, whether from opening or from writing, into a message
            ' and a False result. The caller sees no exception, and an existing file may already
            ' have been truncated.
            Console.WriteLine("impossible de sérialiser le système de culture, erreur d'ecriture")
            MsgBox("impossible de sérialiser le système de culture, erreur d'ecriture")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reads a CultureSystem back from XML. FileMode.Open requires the file to exist. Any failure,
    ''' such as a missing file or XML that does not match the class, shows the exception text in a
    ''' message box and returns Nothing, so callers must test the result for Nothing.
    ''' </summary>
    Public Shared Function deSerialiser(filename As String) As CultureSystem
        Try
            Dim the_type As Type = GetType(CultureSystem)
            Dim serializer As XmlSerializer = New XmlSerializer(the_type)
            Dim obj As CultureSystem
            Using source_stream As FileStream = New FileStream(filename, FileMode.Open)
                ' Deserialize returns Object, which is assigned to the typed variable without an
                ' explicit cast.
                obj = serializer.Deserialize(source_stream)
            End Using
            Console.WriteLine("Objet système de culture chargé: " & filename)
            Return obj
        Catch ex As Exception
            MsgBox("Le fichier contenant système de culture n'a pas pu etre chargé, une erreur est survenue:" + ex.ToString)
            Return Nothing
        End Try
    End Function

End Class
End Namespace
