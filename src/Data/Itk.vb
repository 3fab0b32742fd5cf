' Holds every input of one crop management plan as labelled parameter objects, checks whether the
' user has filled them in, derives some fertiliser and charge defaults from the crops chosen, and
' drives the calculation of the plan's indicators. Counts and quantities start at -1, which means
' "not entered", and the validation methods treat any negative value as missing. The Initialize...
' methods recompute defaults from the harvest lists and the first sown crop, so they only give
' current results after those lists have changed. CalculateItkIndicatorsResult rebuilds
' itkResults, and the getHas... methods read whatever it last produced. The whole object is
' written to and read back from an XML file through XmlSerializer, which works from the public
' fields and the parameterless constructor.
Imports System.Xml.Serialization

Namespace Data

''' <summary>
''' The lists and parameter objects are all public fields so that XmlSerializer can write them and
''' set them again on load; the parameterless New below is the constructor it calls to build each
''' instance.
''' </summary>
<Serializable()> Public Class Itk

#Region "Declaration des parametres de l'ITK"
    'itk name
    Public itkName As ParameterString

    'Post-récolte (épaillage, broyage des pailles chaumes, hors déchaumage-labour)
    Public intermediateCulture_PostHarvest_GrindingStraw As parameterBool
    ''' <summary>
    ''' Frequencies start at 100 in the constructor, most with unit "%"; none of the validation
    ''' methods reads a frequency, so a frequency never blocks getItkValidation.
    ''' </summary>
    Public intermediateCulture_PostHarvest_GrindingStrawFrequency As parameterValue


    ' Semis – Implantation – Destruction culture intermediaire

    Public intermediateCulture_Implant_Parameters As IntermediateCultureParameters
    ''' <summary>
    ''' Validation reads only the name of the implanted culture and the workName of its material,
    ''' and fails while either is empty; setItkUserModification also watches the userModification
    ''' flag of both objects.
    ''' </summary>
    Public intermediateCulture_Implant_ParametersFrequency As parameterValue
    Public intermediateCulture_Implant_Material As WorkMaterialParameters
    ''' <summary>
    ''' Starts as an empty string in the constructor, so getIntermediateCultureValidation fails
    ''' until a destruction mode is entered.
    ''' </summary>
    Public intermediateCulture_Implant_Destruction As ParameterString


    'intermediate semis preparation (dechaumage) 
    Public intermediateCulture_SemisPreparation_ChimicalWeeding_IFT As parameterValue
    Public intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber As parameterValue
    ''' <summary>
    ''' This weeding charge is one of the five charges that VerificationChargesvalues turns from -1
    ''' into 0 before the indicators are computed.
    ''' </summary>
    Public intermediateCulture_SemisPreparation_ChimicalWeeding_Charges As parameterValue

    Public intermediateCulture_SemisPreparation_SoilWork_Tillage As parameterBool ' Labour intermediaire
    Public intermediateCulture_SemisPreparation_SoilWork_TillageFrequency As parameterValue ' Labour intermediaire
    ''' <summary>
    ''' The constructor starts this at -1, and validation rejects any value below 0, so the user
    ''' must enter a number, even 0.
    ''' </summary>
    Public intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber As parameterValue 'Nbre de passage de travaux superficiels en interculture
    Public intermediateCulture_SemisPreparation_SoilWork_Unpacking As parameterBool ' Decompactage
    Public intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency As parameterValue ' Decompactage
    Public intermediateCulture_SemisPreparation_SoilWork_Rolling As parameterBool ' Roulage
    Public intermediateCulture_SemisPreparation_SoilWork_RollingFrequency As parameterValue ' Roulage

    'MajorCroping Semis 
    <XmlElement(Type:=GetType(ItkSemisParameters))>
    Public principalCultureSemis_itksSemisParameters As List(Of ItkSemisParameters)


    'Fertilisation mineral
    Public fertilizerMineral_QuantityNitrogenImput As parameterValue
    ''' <summary>
    ''' Phosphorus and potash quantities are not checked by getFertilisationValidation; their
    ''' defaults are the harvests' phosphate and potash inputs, filled by
    ''' InitializeDefaultPhosphateQuantity and InitializeDefaultPotasseQuantity.
    ''' </summary>
    Public fertilizerMineral_QuantityPhosphoreImput As parameterValue
    Public fertilizerMineral_QuantityPotasseImput As parameterValue
    Public fertilizerMineral_ImputNumber As parameterValue
    ''' <summary>
    ''' Written by InitializeDefaultfertilisationPhosphoPotassiqueCost as the phosphorus cost plus
    ''' the potash cost for the current price scenario.
    ''' </summary>
    Public fertilizerMineral_FertilisationCost As parameterValue

    'Fertilisation organique
    Public fertilizerOrganical_QuantityNitrogenImput As parameterValue
    Public fertilizerOrganical_ImputNumberFumier As parameterValue
    Public fertilizerOrganical_ImputNumberLisier As parameterValue
    Public fertilizerOrganical_FerlitizerCost As parameterValue

    'Protection des cultures
    'Protection Chimique des cultures =  Traitements herbicides, fongicides...
    Public cultureProtectionChimical_Herbicides_IFT As parameterValue
    ''' <summary>
    ''' Each chemical class has an IFT, a passage count and a charge; getCultureProtectionValidation
    ''' fails the plan if any one of a class's three values is negative.
    ''' </summary>
    Public cultureProtectionChimical_Herbicides_PassageNumber As parameterValue
    Public cultureProtectionChimical_Herbicides_Charges As parameterValue
    Public cultureProtectionChimical_Insecticides_IFT As parameterValue
    Public cultureProtectionChimical_Insecticides_PassageNumber As parameterValue
    Public cultureProtectionChimical_Insecticides_Charges As parameterValue
    Public cultureProtectionChimical_Fungicides_IFT As parameterValue
    Public cultureProtectionChimical_Fungicides_PassageNumber As parameterValue
    Public cultureProtectionChimical_Fungicides_Charges As parameterValue
    Public cultureProtectionChimical_Others_IFT As parameterValue
    Public cultureProtectionChimical_Others_PassageNumber As parameterValue
    ''' <summary>
    ''' Derived from the first sown crop's iftCostOthers by InitializeDefaultIftCostOther.
    ''' </summary>
    Public cultureProtectionChimical_Others_Charges As parameterValue
    'Proctection Mécanique des cultures
    Public cultureProtectionMecanical_Bineuse_PassageNumber As parameterValue
    Public cultureProtectionMecanical_HerseEtrille_PassageNumber As parameterValue
    Public cultureProtectionMecanical_HoueRotative_PassageNumber As parameterValue

    'Protection Biologique des cultures = lacher de coccinnel, blocs plante repulsive...
    Public cultureProtectionBiologicial As ParameterString
    Public cultureProtectionBiologicialFrequency As parameterValue
    ''' <summary>
    ''' Biological charges are not among the charges that VerificationChargesvalues resets, so a -1
    ''' here stays -1 through the indicator calculation.
    ''' </summary>
    Public cultureProtectionBiological_Charges As parameterValue

    'Irrigation
    Public irrigation_WaterQuantity As parameterValue

    'Recolte
    <XmlElement(Type:=GetType(ItkRecolteParameters))>
    Public harvest_Recolts As List(Of ItkRecolteParameters)

    'Recolte de cultures pluriannuelles
    <XmlElement(Type:=GetType(ItkPluriAnnualRecolte))>
    Public harvestMultiAnnual_Recolts As List(Of ItkPluriAnnualRecolte)
    'parametres pour Recolte culture fourragères 
    Public harvestMultiAnnual_MowingNumber As parameterValue
    ''' <summary>
    ''' These forage passage counts belong to the whole plan rather than to one multi-annual
    ''' harvest; getHarvestValidation checks them only when at least one multi-annual harvest has a
    ''' name.
    ''' </summary>
    Public harvestMultiAnnual_HayNumber As parameterValue
    Public harvestMultiAnnual_SilageNumber As parameterValue

    ' parameter declared for Validation
    Public nbrPulverisation As parameterValue   ' "Nombre de passage Pulverisation"
    ''' <summary>
    ''' These counters, together with nbrPulverisation, start at 0 rather than -1, and no validation
    ''' method in this class reads them.
    ''' </summary>
    Public nbrFertilizerMineral As parameterValue
    Public nbrFertilizerFumier As parameterValue
    Public nbrFertilizerLisier As parameterValue

    ''' <summary>
    ''' The constructor sets this to an empty string, so a new plan serializes an empty element
    ''' rather than leaving it out.
    ''' </summary>
    Public observations As String
#End Region

    ''' <summary>
    ''' Replaced by a fresh IndicatorsResult at the start of every CalculateItkIndicatorsResult
    ''' call; getHasMobilisingUserParameters and the getHasPb... methods read whatever the last
    ''' calculation left here.
    ''' </summary>
    Public itkResults As IndicatorsResult
    'False par defaut au chargement de l'itk d'un nouvel utilisateur, True si detection de modifoication utilisateur sur ses paramétres
    Public userParametersModified As Boolean

    ''' <summary>
    ''' Gives every field its label, unit and default, so a new plan has no unset member.
    ''' XmlSerializer also builds objects through this constructor, so members absent from a loaded
    ''' file keep these defaults.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.itkName = New ParameterString("Nom de l'itinéraire technique", "", "Nom de l'ITK", True)

        Me.intermediateCulture_PostHarvest_GrindingStraw = New parameterBool("Broyage ou rebroyage des pailles chaumes", "", New BooleanThreeState(True, False), True)
        Me.intermediateCulture_PostHarvest_GrindingStrawFrequency = New parameterValue("Fréquence de broyage", "%", 100, True)

        Me.intermediateCulture_Implant_Parameters = New IntermediateCultureParameters("Sol nu", 0)
        Me.intermediateCulture_Implant_ParametersFrequency = New parameterValue("Fréquence d'inplantation d'une culture intermédiaire", "", 100, True)
        Me.intermediateCulture_Implant_Material = New WorkMaterialParameters("sans objet", "sans objet", 0, 0, 0)
        Me.intermediateCulture_Implant_Destruction = New ParameterString("Mode de destruction de la culture intermédiaire", "", "", True)

        'desherbageChimique
        Me.intermediateCulture_SemisPreparation_ChimicalWeeding_IFT = New parameterValue("Désherbage chimique en interculture : IFT", "", -1, True)
        ' The -1 passed as the value is the "not entered" marker: validation tests value < 0, and
        ' checkValueAndAddIndicatorPb tests value = -1.
        Me.intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber = New parameterValue("Désherbage chimique en interculture : nombre de passage", "", -1, True)
        Me.intermediateCulture_SemisPreparation_ChimicalWeeding_Charges = New parameterValue("Désherbage chimique en interculture : Charges", "€/ha", -1, True)


        ' Preparation du semis de la culture principale
        'Travaux du sol entre récolte et semi (déchaumage + ITK "par défaut")
        Me.intermediateCulture_SemisPreparation_SoilWork_Tillage = New parameterBool("Travaux du sol entre récolte du précédent et semis de la culture : Labour", "", New BooleanThreeState(), True)
        Me.intermediateCulture_SemisPreparation_SoilWork_TillageFrequency = New parameterValue("Fréquence du Labour", "%", 100, True)
        Me.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber = New parameterValue("Travaux du sol entre récolte du précédent et semis de la culture : Nombre de passage Travaux superficiels", "", -1, True)
        Me.intermediateCulture_SemisPreparation_SoilWork_Unpacking = New parameterBool("Travaux du sol entre récolte du précédent et semis de la culture : Décompactage", "", New BooleanThreeState(True, False), True)
        Me.intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency = New parameterValue("Fréquence du Décompactage", "%", 100, True)
        Me.intermediateCulture_SemisPreparation_SoilWork_Rolling = New parameterBool("Travaux du sol entre récolte du précédent et semis de la culture : Rouleau", "", New BooleanThreeState(), True)
        Me.intermediateCulture_SemisPreparation_SoilWork_RollingFrequency = New parameterValue("Fréquence du Rouleau", "%", 100, True)

        ' semis de la ou des cultures de base

        Me.principalCultureSemis_itksSemisParameters = New List(Of ItkSemisParameters)

        ' Fertilisation minerale 
        Me.fertilizerMineral_QuantityNitrogenImput = New parameterValue("Fertilisation Minérale : Quantité d'azote apporté", "", -1, True)
        Me.fertilizerMineral_QuantityPhosphoreImput = New parameterValue("Fertilisation Minérale : Quantité de phosphore apporté", "", -1, True)
        Me.fertilizerMineral_QuantityPotasseImput = New parameterValue("Fertilisation Minérale : Quantité de potasse apporté", "", -1, True)
        Me.fertilizerMineral_ImputNumber = New parameterValue("Fertilisation Minérale : Nombre d'apports mineraux (N, P, K)", "", -1, True)
        Me.fertilizerMineral_FertilisationCost = New parameterValue("Fertilisation Minérale : Coût de la fertilisation", "", -1, True)

        ' Fertilisation organique 
        Me.fertilizerOrganical_QuantityNitrogenImput = New parameterValue("Fertilisation Organique : Quantité d'azote apportée", "", -1, True)
        Me.fertilizerOrganical_ImputNumberFumier = New parameterValue("Fertilisation Organique : Nombre d'apport de Fumier", "", -1, True)
        Me.fertilizerOrganical_ImputNumberLisier = New parameterValue("Fertilisation Organique : Nombre d'apport de Lisier", "", -1, True)
        Me.fertilizerOrganical_FerlitizerCost = New parameterValue("Fertilisation Organique : Coût de la Fertilisation phospho-potassique", "€/ha", -1, True)

        ' Protection des cultures
        Me.cultureProtectionChimical_Herbicides_IFT = New parameterValue("Protection Chimique des cultures, Herbicides : IFT", "", -1, True)
        Me.cultureProtectionChimical_Herbicides_PassageNumber = New parameterValue("Protection Chimique des cultures, Herbicides : Nombre de passages", "", -1, True)
        Me.cultureProtectionChimical_Herbicides_Charges = New parameterValue("Protection Chimique des cultures, Charges Herbicides : Charges", "€/ha", -1, True)
        Me.cultureProtectionChimical_Insecticides_IFT = New parameterValue("Protection Chimique des cultures, Insecticides : IFT", "", -1, True)
        Me.cultureProtectionChimical_Insecticides_PassageNumber = New parameterValue("Protection Chimique des cultures, Insecticides : Nombre de passages", "", -1, True)
        Me.cultureProtectionChimical_Insecticides_Charges = New parameterValue("Protection Chimique des cultures, Charges Insecticides :", "€/ha", -1, True)
        Me.cultureProtectionChimical_Fungicides_IFT = New parameterValue("Protection Chimique des cultures, Fongicides : IFT", "", -1, True)
        Me.cultureProtectionChimical_Fungicides_PassageNumber = New parameterValue("Protection Chimique des cultures, Fongicides : Nombre de passages", "", -1, True)
        Me.cultureProtectionChimical_Fungicides_Charges = New parameterValue("Protection Chimique des cultures, Charges Fongicides :", "€/ha", -1, True)
        Me.cultureProtectionChimical_Others_IFT = New parameterValue("Protection Chimique des cultures, Autres : IFT", "", -1, True)
        Me.cultureProtectionChimical_Others_PassageNumber = New parameterValue("Protection Chimique des cultures, Autres : Nombre de passages", "", -1, True)
        Me.cultureProtectionChimical_Others_Charges = New parameterValue("Protection Chimique des cultures, Charges Autres :", "€/ha", -1, True)

        Me.cultureProtectionMecanical_Bineuse_PassageNumber = New parameterValue("Protection Mécanique des cultures, Bineuse : Nombre de passages", "", -1, True)
        Me.cultureProtectionMecanical_HerseEtrille_PassageNumber = New parameterValue("Protection Mécanique des cultures, Herse étrille : Nombre de passages", "", -1, True)
        Me.cultureProtectionMecanical_HoueRotative_PassageNumber = New parameterValue("Protection Mécanique des cultures, Houe rotative : Nombre de passages", "", -1, True)

        ' The default "Aucun" is a non-empty string, so biological protection passes
        ' getCultureProtectionValidation by default; only an empty value fails it.
        Me.cultureProtectionBiologicial = New ParameterString("Protection Biologique des cultures : Moyen de lutte", "", "Aucun", True)
        Me.cultureProtectionBiologicialFrequency = New parameterValue("Fréquence de protection Biologique des cultures", "%", 100, True)
        Me.cultureProtectionBiological_Charges = New parameterValue("Protection Biologique des cultures, Charges :", "€/ha", -1, True)

        ' Irrigation
        Me.irrigation_WaterQuantity = New parameterValue("Quantité d'eau apportée", "m3/ha", -1, True)
        ' Recolte
        Me.harvest_Recolts = New List(Of ItkRecolteParameters)
        ' Both harvest lists start empty. The Delete... methods keep at least one entry only once
        ' entries exist; they never add one themselves.
        Me.harvestMultiAnnual_Recolts = New List(Of ItkPluriAnnualRecolte)

        'culture fourragère
        Me.harvestMultiAnnual_MowingNumber = New parameterValue("Récolte Culture fourragère : Nombre de passages pour Fauche", "", -1, True)
        Me.harvestMultiAnnual_HayNumber = New parameterValue("Récolte Culture fourragère : Nombre de passages pour foin", "", -1, True)
        Me.harvestMultiAnnual_SilageNumber = New parameterValue("Récolte Culture fourragère : Nombre de passages pour ensilage", "", -1, True)

        ' Parameter declared for Validation
        Me.nbrPulverisation = New parameterValue("Nombre de passages rubriques « herbicides » en interculture et en culture, « insecticides », « fongicides » et « autres » ", "", 0, True)
        Me.nbrFertilizerMineral = New parameterValue("Nombre passages Epandage engrais", "", 0, True)

        Me.nbrFertilizerFumier = New parameterValue("Nombre d'apports de fumier ", "", 0, True)
        Me.nbrFertilizerLisier = New parameterValue("Nombre d'apports de lisier ", "", 0, True)

        Me.observations = ""

        ' reinitialisation des resultats de l'itk 
        Me.itkResults = New IndicatorsResult
        'False par defaut au chargement de l'itk d'un nouvel utilisateur, True si detection de modifoication utilisateur sur ses paramétres
        Me.userParametersModified = False


    End Sub

    ' funtion caller in the UI to initialize user parameters , this initialisations are based on others parameters that can change when the user created a new itk index , 
    'in this case the default user field mast be recaluated and change
    ' when here is no user default modification the retun false
    Public Function InitializeDefaultPhosphateQuantity() As Boolean
        ' Overwrites the phosphorus quantity with the harvest-derived default and returns True
        ' only when that changed the stored value, so a value the user entered is replaced too.
        ' The default is computed once for the comparison and again for the assignment. Example:
        ' stored -1 with a default of 60 becomes 60 and returns True.
        Dim modified As Boolean = False
        If (Me.fertilizerMineral_QuantityPhosphoreImput.value <> Me.GetDefaultPhosphateQuantity) Then
            Me.fertilizerMineral_QuantityPhosphoreImput.value = Me.GetDefaultPhosphateQuantity
            modified = True
        End If
        Return modified
    End Function

    ''' <summary>
    ''' Sums getPhosphateInputs over every annual harvest and then over every multi-annual harvest,
    ''' and returns 0 when both lists are empty. Example: annual harvests giving 30 and 20 plus one
    ''' multi-annual harvest giving 10 yield 60.
    ''' </summary>
    Public Function GetDefaultPhosphateQuantity() As Double
        Dim defaultPhosphateQuantity As Double = 0
        Dim recolte As ItkRecolteParameters
        Dim multiRecolte As ItkPluriAnnualRecolte
        For Each recolte In harvest_Recolts
            defaultPhosphateQuantity += recolte.getPhosphateInputs

        Next
        'for multi annual recolt 
        For Each multiRecolte In Me.harvestMultiAnnual_Recolts
            defaultPhosphateQuantity += multiRecolte.getPhosphateInputs

        Next
        Return defaultPhosphateQuantity
    End Function

    ''' <summary>
    ''' Same pattern as InitializeDefaultPhosphateQuantity, applied to the potash field and
    ''' GetDefaultPotasseQuantity.
    ''' </summary>
    Public Function InitializeDefaultPotasseQuantity() As Boolean
        Dim modified As Boolean = False
        If (Me.fertilizerMineral_QuantityPotasseImput.value <> Me.GetDefaultPotasseQuantity) Then
            Me.fertilizerMineral_QuantityPotasseImput.value = Me.GetDefaultPotasseQuantity
            modified = True
        End If
        Return modified
    End Function

    ''' <summary>
    ''' Potash counterpart of GetDefaultPhosphateQuantity: getPotasseInputs summed over the annual
    ''' harvests and then the multi-annual ones, giving 0 when both lists are empty.
    ''' </summary>
    Public Function GetDefaultPotasseQuantity() As Double
        Dim defaultPotasseQuantity As Double = 0
        Dim recolte As ItkRecolteParameters
        Dim multiRecolte As ItkPluriAnnualRecolte
        For Each recolte In harvest_Recolts
            defaultPotasseQuantity += recolte.getPotasseInputs

        Next
        'for multi Annual recolt 
        For Each multiRecolte In Me.harvestMultiAnnual_Recolts
            defaultPotasseQuantity += multiRecolte.getPotasseInputs

        Next
        Return defaultPotasseQuantity
    End Function



    ''' <summary>
    ''' Sets the mineral fertilisation cost to phosphorus quantity times phosphorus unit cost plus
    ''' potash quantity times potash unit cost. The unit costs come from the current user's
    ''' fertilizer parameters for the superphosphate and potassium chloride references, taken from
    ''' the price column that matches the cultural system's price context. The method reads global
    ''' state through main.users, so a current user must already be loaded.
    ''' </summary>
    Public Function InitializeDefaultfertilisationPhosphoPotassiqueCost(ByRef currentAlsarenCulturalSystem As CultureSystem) As Boolean
        Dim modified As Boolean = False
        'data
        Dim costP As Double = -1
        ' Both unit costs keep -1 when the lowercased price context is not "bas", "moyen" or
        ' "haut"; the products below then use -1 as the unit cost.
        Dim costK As Double = -1
        'phosphore
        Dim phosphoreFullPrice As Double
        Dim potasseFullPrice As Double


        'Initialize cost for price scenario
        If (currentAlsarenCulturalSystem.priceContextImputs.value.ToLower() = "bas") Then

            ' The fertilizer entries are looked up by these literal names, so they have to match
            ' the names held in the user's fertilizer parameters.
            costP = main.users.getCurrentUser.alsarenParameters.getFertilizerParameters("engrais P – référence superphosphate").costLowPriceContext.getMaxValueAndZero
            costK = main.users.getCurrentUser.alsarenParameters.getFertilizerParameters("engrais K – référence chlorure de potasse").costLowPriceContext.getMaxValueAndZero


        ElseIf (currentAlsarenCulturalSystem.priceContextImputs.value.ToLower() = "moyen") Then

            costP = main.users.getCurrentUser.alsarenParameters.getFertilizerParameters("engrais P – référence superphosphate").costMiddlePriceContext.getMaxValueAndZero
            costK = main.users.getCurrentUser.alsarenParameters.getFertilizerParameters("engrais K – référence chlorure de potasse").costMiddlePriceContext.getMaxValueAndZero


        ElseIf (currentAlsarenCulturalSystem.priceContextImputs.value.ToLower() = "haut") Then

            costP = main.users.getCurrentUser.alsarenParameters.getFertilizerParameters("engrais P – référence superphosphate").costHighPriceContext.getMaxValueAndZero
            costK = main.users.getCurrentUser.alsarenParameters.getFertilizerParameters("engrais K – référence chlorure de potasse").costHighPriceContext.getMaxValueAndZero

        End If

        'Phosphore Price calculation
        Dim phosphoreQuantity As Double = 0
        ' The stored quantity is used only when its getMaxValueAndZero result differs from the
        ' default and its raw value is not the -1 marker; otherwise the harvest default is used.
        ' Example: stored -1 uses the default; stored 45 with a default of 60 uses 45.
        If (Me.fertilizerMineral_QuantityPhosphoreImput.getMaxValueAndZero <> Me.GetDefaultPhosphateQuantity) And (Me.fertilizerMineral_QuantityPhosphoreImput.value <> -1) Then
            phosphoreQuantity = Me.fertilizerMineral_QuantityPhosphoreImput.getMaxValueAndZero
        Else
            phosphoreQuantity = Me.GetDefaultPhosphateQuantity
        End If

        ' Example: 60 units of phosphorus at a unit cost of 1.5 give 90.
        phosphoreFullPrice = phosphoreQuantity * costP

        'Potasse Price calculation
        Dim potasseQuantity As Double = 0
        If (Me.fertilizerMineral_QuantityPotasseImput.getMaxValueAndZero <> Me.GetDefaultPotasseQuantity) And (Me.fertilizerMineral_QuantityPotasseImput.value <> -1) Then
            potasseQuantity = Me.fertilizerMineral_QuantityPotasseImput.getMaxValueAndZero
        Else
            potasseQuantity = Me.GetDefaultPotasseQuantity()
        End If

        ' Example continued: 80 units of potash at 0.5 give 40, so the fertilisation cost below
        ' becomes 130.
        potasseFullPrice = potasseQuantity * costK

        'Set cost value
        Me.fertilizerMineral_FertilisationCost.value = phosphoreFullPrice + potasseFullPrice

        Return modified

    End Function

    ' initialize charge of herbicide in interculture and culture (change when the user modifications the principale culture item
    'when the return is false no changement is make in the value depending of the original value
    Public Function InitializeDefaultIftCostOther() As Boolean
        ' Recomputes the "others" chemical charge as the main crop's iftCostOthers times the
        ' plan's "others" IFT, and returns True when it writes the charge. It leaves the charge
        ' unchanged and returns False when the first crop has no name or its cost is still -1.
        ' Example: a cost of 15 per IFT unit and an IFT of 2 give a charge of 30.
        Dim modification As Boolean = False

        ' chimical weeding the first culture in the list is the main culture 
        If (Me.GetFirstCultureSemisParameter.name <> "") Then
            ' With an empty sowing list, GetFirstCultureSemisParameter returns a new
            ' CultureParameters, so this name test is what stops an undefined main crop from
            ' feeding the charge.
            If Me.GetFirstCultureSemisParameter.iftCostOthers.value <> -1 Then
                Me.cultureProtectionChimical_Others_Charges.value = Me.GetFirstCultureSemisParameter.iftCostOthers.value * Me.cultureProtectionChimical_Others_IFT.value
                modification = True

            End If
        End If

        Return modification
    End Function


#Region "Manage table list"
    ' when the insertIndex is set at -1 the function will create a new obect and add it at the end of the list else it will be inserert at the insertIndex position 
    Public Sub AddNewRecolteParameters(Optional ByVal insertIndex As Integer = -1)
        ' -1 appends the new entry; any other index goes to List.Insert, which accepts 0 through
        ' Count and throws ArgumentOutOfRangeException outside that range.
        Dim newRecolteParameters As ItkRecolteParameters = New ItkRecolteParameters
        If (insertIndex = -1) Then
            Me.harvest_Recolts.Add(newRecolteParameters)
        Else
            Me.harvest_Recolts.Insert(insertIndex, newRecolteParameters)
        End If

    End Sub
    ' when index is set at -1 , the last object in the list will be deleted else the object at the index provide will be deleted 
    Public Sub DeleteRecolteParameters(Optional ByVal index As Integer = -1)
        ' With -1, the last entry is removed only while more than one remains, so this path never
        ' empties the list. An explicit index is removed without that check, and an index out of
        ' range throws.
        If (index = -1) Then 'delete the last one 
            If (Me.harvest_Recolts.Count > 1) Then ' imposed a minimume 1 parameter one the list
                Me.harvest_Recolts.RemoveAt(Me.harvest_Recolts.Count - 1)
            End If
        Else
            Me.harvest_Recolts.RemoveAt(index)
        End If

    End Sub
    ' when the insertIndex is set at -1 the function will create a new obect and add it at the end of the list else it will be inserert at the insertIndex position 
    Public Sub AddNewMultiRecolteParameters(Optional ByVal insertIndex As Integer = -1)
        ' Same behaviour as AddNewRecolteParameters, applied to the multi-annual harvest list.
        Dim newRecolteParameters As ItkPluriAnnualRecolte = New ItkPluriAnnualRecolte
        If (insertIndex = -1) Then
            Me.harvestMultiAnnual_Recolts.Add(newRecolteParameters)
        Else
            Me.harvestMultiAnnual_Recolts.Insert(insertIndex, newRecolteParameters)
        End If

    End Sub
    ' when index is set at -1 , the last object in the list will be deleted else the object at the index provide will be deleted 
    Public Sub DeleteMultiRecolteParameters(Optional ByVal index As Integer = -1)
        ' Same rule as DeleteRecolteParameters: -1 keeps at least one multi-annual entry, while an
        ' explicit index is removed without that check.
        If (index = -1) Then 'delete the last one 
            If (Me.harvestMultiAnnual_Recolts.Count > 1) Then ' imposed a minimume 1 parameter one the list
                Me.harvestMultiAnnual_Recolts.RemoveAt(Me.harvestMultiAnnual_Recolts.Count - 1)
            End If
        Else
            Me.harvestMultiAnnual_Recolts.RemoveAt(index)
        End If

    End Sub


    ''' <summary>
    ''' Appends on -1 and inserts otherwise; inserting at 0 makes the new entry the main crop that
    ''' GetFirstCultureSemisParameter and InitializeDefaultIftCostOther read.
    ''' </summary>
    Public Sub AddNewSemisParameters(Optional ByVal insertIndex As Integer = -1)
        Dim newSemisParameters As ItkSemisParameters = New ItkSemisParameters
        If (insertIndex = -1) Then
            Me.principalCultureSemis_itksSemisParameters.Add(newSemisParameters)
        Else
            Me.principalCultureSemis_itksSemisParameters.Insert(insertIndex, newSemisParameters)
        End If

    End Sub

    ' return the first crop object of the itk, return a empty object with name ="" in case is not define yet
    Public Function GetFirstCultureSemisParameter() As CultureParameters
        ' Entry 0 of the sowing list is treated as the main crop. On an empty list each call
        ' returns a new CultureParameters rather than Nothing, so callers can read its fields
        ' without a null check.
        If (Me.principalCultureSemis_itksSemisParameters.Count = 0) Then
            Return New CultureParameters
        Else
            Return Me.principalCultureSemis_itksSemisParameters(0).cultureParameters
        End If
    End Function

    ''' <summary>
    ''' Follows the same -1 rule as the harvest lists. An explicit index of 0 is also ignored, so
    ''' the main crop cannot be removed; other indices are removed, and one out of range throws.
    ''' </summary>
    Public Sub DeleteSemisParameters(Optional ByVal index As Integer = -1)
        If (index = -1) Then 'delete the last one 
            If (Me.principalCultureSemis_itksSemisParameters.Count > 1) Then ' imposed a minimume 1 parameter one the list
                Me.principalCultureSemis_itksSemisParameters.RemoveAt(Me.principalCultureSemis_itksSemisParameters.Count - 1)
            End If
        Else
            If (index <> 0) Then ' can't delete the first parameters it's the main crop
                Me.principalCultureSemis_itksSemisParameters.RemoveAt(index)
            End If
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Clears the mobilizingUserParameters flag only on the indicators that getIndicatorsDisplayed
    ''' returns; getHasMobilisingUserParameters reads the same flags once the indicators have been
    ''' recomputed.
    ''' </summary>
    Public Sub setIndicatorsMobilizingUserParametersFalse()
        ' put all the flag mobilizing User parameters on false 
        Dim indicator As IndicatorResult
        For Each indicator In Me.itkResults.getIndicatorsDisplayed
            indicator.mobilizingUserParameters = False
        Next
    End Sub

    ' verification of charges Values in case of not calculable value (is variable with User Parameters) -1 are replace by 0
    Public Sub VerificationChargesvalues()
        ' itk Culture protection value
        If (Me.cultureProtectionChimical_Fungicides_Charges.value = -1) Then
            ' Because the reset writes 0, the four chemical-protection charges then pass
            ' getCultureProtectionValidation even if the user never entered them.
            Me.cultureProtectionChimical_Fungicides_Charges.value = 0
        End If
        If (Me.cultureProtectionChimical_Herbicides_Charges.value = -1) Then
            Me.cultureProtectionChimical_Herbicides_Charges.value = 0
        End If
        If (Me.cultureProtectionChimical_Insecticides_Charges.value = -1) Then
            Me.cultureProtectionChimical_Insecticides_Charges.value = 0
        End If
        If (Me.cultureProtectionChimical_Others_Charges.value = -1) Then
            Me.cultureProtectionChimical_Others_Charges.value = 0
        End If
        If (Me.intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value = -1) Then
            Me.intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value = 0
        End If
    End Sub


    ' check if a value is ok and add the correct message according with the parameter Used or not, this item is functional or not
    Public Sub checkValueAndAddIndicatorPb(ByRef indicatorResult As IndicatorResult, ByRef parameter As parameterValue)
        ' Only the exact -1 marker adds a message; other negative values pass without one. The
        ' unit is added in parentheses only when it is longer than one character, so "%" and empty
        ' units are left out and "€/ha" is kept. Example: a parameter named "Fréquence du Labour"
        ' with unit "%" gives "Le paramètre : Fréquence du Labour, n'a pu être réalisé".
        If (parameter.value = -1) Then
            'Add message about bad value: Alsaren Calculate cannot be performed
            Dim itkPbMessage As String = "Le paramètre : " & parameter.name
            If parameter.unit.Length > 1 Then
                itkPbMessage += " (" & parameter.unit & ")"
            End If
            itkPbMessage += ", n'a pu être réalisé"
            indicatorResult.addIndicatorAlsarenParameterPb(itkPbMessage)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds itkResults from scratch. For each indicator in a fixed order, it calls setEntries
    ''' and then CalculateIndicator with the same four arguments: the shared itkResults, the
    ''' cultural system, this plan and the calculation context. Every call receives the same
    ''' itkResults, so the earlier indicators have already been computed when a later one runs; keep
    ''' the order when adding an indicator. The -1 charges are first replaced by 0 through
    ''' VerificationChargesvalues, which changes this plan's own stored values.
    ''' </summary>
    Public Function CalculateItkIndicatorsResult(ByRef currentAlsarenCalcul As AlsarenCalcul, ByRef currentAlsarenCulturalSystem As CultureSystem) As Boolean
        Dim bollReturn As Boolean = True
        'genere a new indicator result

        Me.itkResults = New IndicatorsResult
        'initialisation
        Me.VerificationChargesvalues()
        ' ini all value at false Before the compute to manage the user parameters Message
        Me.setIndicatorsMobilizingUserParametersFalse()

        'charge valur seed traitment et reset enry 
        Me.itkResults.seedTreatment.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        ' compute indicator
        Dim seedTreatmentResult As Boolean = Me.itkResults.seedTreatment.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        'ift total
        Me.itkResults.IFTtotal.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim iftResult As Boolean = Me.itkResults.IFTtotal.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        'energy cost
        Me.itkResults.energyCost.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim energyCostResult As Boolean = Me.itkResults.energyCost.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        'Energy Efficience
        Me.itkResults.energyEfficience.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim energyEfficienceResult As Boolean = Me.itkResults.energyEfficience.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        'Bascule bilan
        Me.itkResults.resultBascule.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim basculeResult As Boolean = Me.itkResults.resultBascule.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        'Product brut
        Me.itkResults.productGross.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim productGrossResult As Boolean = Me.itkResults.productGross.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)


        'Charge 
        Me.itkResults.charges.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim chargesResult As Boolean = Me.itkResults.charges.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        'Charge Operationnelle
        Me.itkResults.chargeOperational.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim chargeOperationalResult As Boolean = Me.itkResults.chargeOperational.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)


        'Charge CMMO
        Me.itkResults.chargeMecanicalAndLabor.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim chargeMecanicalAndLaborResult As Boolean = Me.itkResults.chargeMecanicalAndLabor.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)


        'Passage Number 
        Me.itkResults.passageNumber.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim passageNumberResult As Boolean = Me.itkResults.passageNumber.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)


        'calculation of marginBrute
        Me.itkResults.marginBrute.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        ' The gross and direct margins come after product gross, charges and passage number in
        ' this sequence, so those indicators have already been calculated when the margins run.
        Dim marginBruteResult As Boolean = Me.itkResults.marginBrute.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        'calcul of margin direct
        Me.itkResults.marginDirect.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)
        Dim marginDirectResult As Boolean = Me.itkResults.marginDirect.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        ' the sustainability level
        'calculation of passage time
        Me.itkResults.passageTime.setEntries(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        'Time Number 
        Dim passageTimeResult As Boolean = Me.itkResults.passageTime.CalculateIndicator(Me.itkResults, currentAlsarenCulturalSystem, Me, currentAlsarenCalcul)

        Return bollReturn

    End Function
    ''' <summary>
    ''' Returns True when any displayed indicator has mobilizingUserParameters set, without stopping
    ''' at the first one, and returns False when no indicator is displayed. The result reflects only
    ''' the last CalculateItkIndicatorsResult call.
    ''' </summary>
    Public Function getHasMobilisingUserParameters() As Boolean
        Dim hasUserParameters As Boolean = False
        Dim indicator As IndicatorResult
        ' loop trough the indocator for test flags 
        For Each indicator In Me.itkResults.getIndicatorsDisplayed
            If (indicator.mobilizingUserParameters = True) Then
                hasUserParameters = True
            End If
        Next
        Return hasUserParameters
    End Function


    'test pb to treat 
    Public Function getHasPbItkParameters() As Boolean
        ' These are problems in the plan's own parameters, as opposed to getHasPbAlsarenParameters,
        ' which reports problems in the user's Alsaren parameters.
        Dim hasPb As Boolean = False
        ' Returns True if any displayed indicator has indicatorNotInitializeItksParameters set,
        ' and False when none does or none is displayed.
        Dim indicator As IndicatorResult
        For Each indicator In Me.itkResults.getIndicatorsDisplayed
            If (indicator.indicatorNotInitializeItksParameters = True) Then
                hasPb = True
            End If
        Next
        Return hasPb
    End Function

    'test pb to be consult is a other page
    Public Function getHasPbAlsarenParameters() As Boolean
        ' Returns True if any displayed indicator reports a Alsaren parameter problem, and False
        ' when none is displayed.
        Dim hasPb As Boolean = False
        Dim indicator As IndicatorResult
        For Each indicator In Me.itkResults.getIndicatorsDisplayed
            If (indicator.indicatorAlsarenParameterPb = True) Then
                hasPb = True
            End If
        Next
        Return hasPb
    End Function
    'fonction qui retourne la date donnée en french
    Public Function getDate(ByVal dateTemp As DateTime) As String
        ' Day, month and year are joined with "/" in that order, with no zero padding: day 5 of
        ' month 3 gives "5/3/" followed by the year.
        Return dateTemp.Day & "/" & dateTemp.Month & "/" & dateTemp.Year

    End Function
    'fonction qui test si un utilisateur a modifié ses parmétres et qui change la valeur de userParametersModified a true si il a modifé avant de revettre la valeur de la modification 
    Public Function setItkUserModification()
        ' Scans, in order, the sown crops, the annual harvest crops, the multi-annual harvest
        ' crops, the intercrop, the sowing material, the intercrop material and the harvest
        ' material for a userModification flag. A single flag makes the result True. The result is
        ' both stored in userParametersModified and returned, so the field goes back to False when
        ' nothing is flagged.
        Dim modified As Boolean = False
        Dim semisParameters As ItkSemisParameters
        Dim recolteParamaters As ItkRecolteParameters
        Dim multiRecolteParameters As ItkPluriAnnualRecolte
        For Each semisParameters In Me.principalCultureSemis_itksSemisParameters
            If (semisParameters.cultureParameters.userModification = True) Then
                modified = True
            End If
        Next
        'Recolte 
        For Each recolteParamaters In Me.harvest_Recolts
            If (recolteParamaters.harvest_Culture.userModification = True) Then
                modified = True

            End If
        Next
        'recolte for Multi annual Crop
        For Each multiRecolteParameters In Me.harvestMultiAnnual_Recolts
            If (multiRecolteParameters.harvestMultiAnnual_Culture.userModification = True) Then
                modified = True

            End If
        Next
        'interculture
        If (Me.intermediateCulture_Implant_Parameters.userModification = True) Then
            modified = True

        End If
        'matrial
        For Each semisParameters In Me.principalCultureSemis_itksSemisParameters
            If (semisParameters.principalCultureSemis_Material.userModification = True) Then
                modified = True
            End If
        Next
        'recolte
        If (Me.intermediateCulture_Implant_Material.userModification = True) Then
            modified = True

        End If
        For Each recolteParamaters In Me.harvest_Recolts
            If (recolteParamaters.harvest_Material.userModification = True) Then
                modified = True
            End If
        Next
        'retour de la presence de modification ou non 
        Me.userParametersModified = modified
        Return modified
    End Function
    Public Function getSentenceDetectedUserInformations() As String
        ' Builds a report that starts with a header line around the plan name, then adds one line
        ' per flagged item in the same order as setItkUserModification, each dated through
        ' getDate. With nothing flagged, only the header line is returned.
        Dim sentence As String = "-------------- " + Me.itkName.getValue + " -------------------" + vbNewLine
        Dim semisParameters As ItkSemisParameters
        Dim recolteParamaters As ItkRecolteParameters
        Dim multiRecolteParameters As ItkPluriAnnualRecolte
        For Each semisParameters In Me.principalCultureSemis_itksSemisParameters
            If (semisParameters.cultureParameters.userModification = True) Then
                sentence += " Les paramètres de la culture : " & semisParameters.cultureParameters.name & ", ont été modifiés le : " & Me.getDate(semisParameters.cultureParameters.modificationDate) + vbNewLine

            End If
        Next
        'Recolte
        For Each recolteParamaters In Me.harvest_Recolts
            If (recolteParamaters.harvest_Culture.userModification = True) Then
                sentence += " Les paramètres de la culture : " & recolteParamaters.harvest_Culture.name & ", ont été modifiés le : " & Me.getDate(recolteParamaters.harvest_Culture.modificationDate) + vbNewLine

            End If
        Next
        'recolte de culture Multi annuelle 
        For Each multiRecolteParameters In Me.harvestMultiAnnual_Recolts
            If (multiRecolteParameters.harvestMultiAnnual_Culture.userModification = True) Then
                sentence += " Les paramètres de la culture : " & multiRecolteParameters.harvestMultiAnnual_Culture.name & ", ont été modifiés le : " & Me.getDate(multiRecolteParameters.harvestMultiAnnual_Culture.modificationDate) + vbNewLine

            End If
        Next
        'interculture
        If (Me.intermediateCulture_Implant_Parameters.userModification = True) Then
            sentence += " Les paramètres de l'interculture : " & Me.intermediateCulture_Implant_Parameters.name & ", ont été modifiés le : " & Me.getDate(Me.intermediateCulture_Implant_Parameters.modificationDate) + vbNewLine

        End If
        'matrial
        For Each semisParameters In Me.principalCultureSemis_itksSemisParameters
            If (semisParameters.principalCultureSemis_Material.userModification = True) Then
                ' Material lines give both the material's workName and the name of the crop it
                ' serves, taken from the same sowing or harvest entry.
                sentence += " Les paramètres du matériel : " & semisParameters.principalCultureSemis_Material.workName & ", utilisé pour le semis de la culture principale (" & semisParameters.cultureParameters.name & "), ont été modifiés le : " & Me.getDate(semisParameters.principalCultureSemis_Material.modificationDate) + vbNewLine
            End If
        Next
        'recolte
        If (Me.intermediateCulture_Implant_Material.userModification = True) Then
            sentence += " Les paramètres du matériel : " & Me.intermediateCulture_Implant_Material.workName & ", utilisé pour le semis de l'interculture (" & Me.intermediateCulture_Implant_Parameters.name & "), ont été modifiés le : " & Me.getDate(Me.intermediateCulture_Implant_Material.modificationDate) + vbNewLine

        End If
        For Each recolteParamaters In Me.harvest_Recolts
            If (recolteParamaters.harvest_Material.userModification = True) Then
                sentence += " Les paramètres du matériel : " & recolteParamaters.harvest_Material.workName & ", utilisé pour la récolte de la culture principale (" & recolteParamaters.harvest_Culture.name & "), ont été modifiés le : " & Me.getDate(recolteParamaters.harvest_Material.modificationDate) + vbNewLine
            End If
        Next
        'retour de la presence de modification ou non 
        Return sentence
    End Function

    Public Function isNothing(ByVal parameter As BooleanThreeState) As Boolean
        ' Returns True when the tri-state value is not completed, which the validation methods
        ' read as an unanswered yes/no question. As a member of this class, calls to isNothing
        ' inside it reach this method rather than the VB IsNothing function.
        If parameter.isCompleted Then
            Return False
        End If
        Return True
    End Function

    'ITK parameter filled by the User complete methode 
    'there are some methode that extract the param from the whole itk object 
    Public Function getItkValidation() As Boolean
        ' Runs all six section validators without stopping at the first failure and returns False
        ' if any of them fails, so every section's method runs on each call.
        Dim res As Boolean = True

        If (Not Me.getIntermediateCultureValidation) Then res = False
        If (Not Me.getSemisPrincipalCultureValidation) Then res = False
        If (Not Me.getFertilisationValidation) Then res = False
        If (Not Me.getCultureProtectionValidation) Then res = False
        If (Not Me.getIrrigationValidation) Then res = False
        If (Not Me.getHarvestValidation) Then res = False

        Return res
    End Function
    Public Function getIntermediateCultureValidation() As Boolean
        ' Fails when straw grinding, tillage, unpacking or rolling is unanswered, when the
        ' intercrop name, its material workName or the destruction mode is empty, or when the
        ' superficial work count is negative.
        Dim res As Boolean = True

        'Checking parameters for Harvest
        If isNothing(Me.intermediateCulture_PostHarvest_GrindingStraw.value) Then res = False

        ' checking parameters between harvest and semis of the principal culture
        ' checking parameters for intermediate culture

        If Me.intermediateCulture_Implant_Parameters.name = "" Then res = False

        If Me.intermediateCulture_Implant_Material.workName = "" Then res = False
        If Me.intermediateCulture_Implant_Destruction.value = "" Then res = False

        'checking parametters between Intermediate culture and semis of PrincipalCulture
        If isNothing(Me.intermediateCulture_SemisPreparation_SoilWork_Tillage.value) Then res = False
        If Me.intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.value < 0 Then res = False
        If isNothing(Me.intermediateCulture_SemisPreparation_SoilWork_Unpacking.value) Then res = False
        If isNothing(Me.intermediateCulture_SemisPreparation_SoilWork_Rolling.value) Then res = False

        Return res
    End Function

    Public Function getSemisPrincipalCultureValidation() As Boolean
        Dim res As Boolean = True
        'Checking semis parmeters 
        Dim semisParameters As ItkSemisParameters
        For Each semisParameters In Me.principalCultureSemis_itksSemisParameters
            ' Every sowing entry needs a named crop, a named material and a non-negative density;
            ' with an empty list nothing is checked and the method returns True.
            If semisParameters.cultureParameters.name = "" Then res = False
        Next
        For Each semisParameters In Me.principalCultureSemis_itksSemisParameters
            If semisParameters.principalCultureSemis_Material.workName = "" Then res = False
            If semisParameters.principalCultureSemis_SemisDensity.value < 0 Then res = False
        Next
        Return res
    End Function
    Public Function getFertilisationValidation() As Boolean
        Dim res As Boolean = True
        ' The phosphorus and potash quantities and the mineral cost are not checked here, because
        ' the Initialize... methods derive them.
        If Me.fertilizerMineral_QuantityNitrogenImput.value < 0 Then res = False
        If Me.fertilizerMineral_ImputNumber.value < 0 Then res = False
        If Me.fertilizerOrganical_QuantityNitrogenImput.value < 0 Then res = False
        If Me.fertilizerOrganical_ImputNumberFumier.value < 0 Then res = False
        If Me.fertilizerOrganical_ImputNumberLisier.value < 0 Then res = False
        If Me.fertilizerOrganical_FerlitizerCost.value < 0 Then res = False
        Return res
    End Function
    Public Function getCultureProtectionValidation() As Boolean
        Dim res As Boolean = True

        ' After an indicator calculation, VerificationChargesvalues has turned any -1 charge into
        ' 0, so the charge tests here pass even for charges never entered; the IFT values and
        ' passage counts still have to be entered.
        If Me.cultureProtectionChimical_Herbicides_IFT.value < 0 Or Me.cultureProtectionChimical_Herbicides_PassageNumber.value < 0 Or Me.cultureProtectionChimical_Herbicides_Charges.value < 0 Then res = False
        If Me.cultureProtectionChimical_Insecticides_IFT.value < 0 Or Me.cultureProtectionChimical_Insecticides_PassageNumber.value < 0 Or Me.cultureProtectionChimical_Insecticides_Charges.value < 0 Then res = False
        If Me.cultureProtectionChimical_Fungicides_IFT.value < 0 Or Me.cultureProtectionChimical_Fungicides_PassageNumber.value < 0 Or Me.cultureProtectionChimical_Fungicides_Charges.value < 0 Then res = False

        If Me.cultureProtectionChimical_Others_IFT.value < 0 Or Me.cultureProtectionChimical_Others_PassageNumber.value < 0 Or Me.cultureProtectionChimical_Others_Charges.value < 0 Then res = False

        If Me.cultureProtectionMecanical_Bineuse_PassageNumber.value < 0 Or Me.cultureProtectionMecanical_HerseEtrille_PassageNumber.value < 0 Or Me.cultureProtectionMecanical_HoueRotative_PassageNumber.value < 0 Then res = False

        If Me.cultureProtectionBiologicial.value = "" Then res = False

        Return res
    End Function
    Public Function getIrrigationValidation() As Boolean
        Dim res As Boolean = True
        ' The irrigation quantity starts at -1, so the plan fails validation until a quantity is
        ' entered, even 0.
        If Me.irrigation_WaterQuantity.value < 0 Then res = False
        Return res
    End Function
    Public Function getHarvestValidation() As Boolean
        Dim res As Boolean = True

        Dim recolteParamaters As ItkRecolteParameters
        For Each recolteParamaters In Me.harvest_Recolts
            ' An unnamed annual harvest fails validation. For each named harvest, every annual
            ' entry is checked for a material name, an answered straw-export question and a
            ' non-negative productivity, so the same entries are checked once per named harvest;
            ' an empty list passes.
            If recolteParamaters.harvest_Culture.name <> "" Then
                Dim recolteParamaters2 As ItkRecolteParameters
                For Each recolteParamaters2 In Me.harvest_Recolts
                    If recolteParamaters2.harvest_Material.workName = "" Then res = False
                    If isNothing(recolteParamaters2.harvest_exportStraw.value) Then res = False
                    If recolteParamaters2.harvest_Productivity.value < 0 Then res = False

                Next


            Else
                res = False
            End If
        Next

        ' Recolte de culture pluriannuelle
        Dim multiRecolteParamaters As ItkPluriAnnualRecolte
        For Each multiRecolteParamaters In Me.harvestMultiAnnual_Recolts
            If multiRecolteParamaters.harvestMultiAnnual_Culture.name <> "" Then
                ' The shared forage counts and every multi-annual entry's productivity are checked
                ' only once a multi-annual harvest has a name; unlike unnamed annual harvests,
                ' unnamed multi-annual entries do not fail validation.
                If Me.harvestMultiAnnual_HayNumber.value < 0 Or Me.harvestMultiAnnual_MowingNumber.value < 0 Or Me.harvestMultiAnnual_SilageNumber.value < 0 Then res = False

                Dim multiRecolteParamaters2 As ItkPluriAnnualRecolte
                For Each multiRecolteParamaters2 In Me.harvestMultiAnnual_Recolts

                    If multiRecolteParamaters2.harvestMultiAnnual_Productivity.value < 0 Then res = False


                Next
            End If
        Next

        Return res
    End Function
    'serialization methode 

    Public Function serialiser(ByVal file As String) As Boolean
        ' The serializer writes the public fields; the lists marked with XmlElement are written as
        ' repeated elements named after the field, with no wrapping element.
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(Itk))
        Try
            ' On any failure the method writes a line to the console, shows a message box and
            ' returns False.
            Using writer As System.IO.TextWriter = New System.IO.StreamWriter(file)
                ' StreamWriter creates the file or overwrites an existing one, and Using closes it
                ' even when Serialize throws, before the Catch runs.
                serializer.Serialize(writer, Me)
            End Using
        Catch
            Console.WriteLine("impossible de sérialiser L'itinéraire technique, erreur d'ecriture")
            MsgBox("impossible de sérialiser L'itinéraire technique, erreur d'ecriture")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns a new Itk read from the XML file. When the file is missing, unreadable or not a
    ''' valid plan, it shows a message box with the exception text and returns Nothing, so callers
    ''' must test the result for Nothing.
    ''' </summary>
    Public Shared Function deSerialiser(ByVal [filename] As String) As Itk

        Dim localstorage As Itk
        Try
            Dim fs As IO.FileStream
            Dim itk_type As System.Type = GetType(Itk)

            Dim serializer As New System.Xml.Serialization.XmlSerializer(itk_type)
            ' FileMode.Open throws when the file does not exist; that exception goes straight to
            ' the outer Catch, because the inner Try has not been entered yet.
            fs = New IO.FileStream([filename], IO.FileMode.Open)
            Try
                ' Members missing from the file keep the defaults that New gave them, because
                ' XmlSerializer builds the object with the parameterless constructor before
                ' assigning what it reads.
                localstorage = DirectCast(serializer.Deserialize(fs), Itk)
            Finally
                ' The inner Finally closes the stream whether or not Deserialize throws; any
                ' exception then continues to the outer Catch.
                fs.Close()
            End Try

            Console.WriteLine("Objet Itk chargé: " & [filename])
        Catch ex As Exception
            localstorage = Nothing
            MsgBox("Le fichier contenant l'itinéraire technique n'a pas pu etre chargé, une erreur est survenue:" & ex.ToString)
        End Try

        Return localstorage
    End Function


End Class

End Namespace
