' Holds one complete set of crop indicator results as public fields and hands them to callers as
' ordered lists. Each field is built from three strings: a French label, a unit such as €/ha or
' GJ/ha (empty where there is none), and a formula text. getIndicatorsDisplayed and
' getIndicatorsValuesDisplayedList are parallel lists: they hold the same 27 indicators in the
' same order, and the second holds each value rounded to one decimal, so index i in one matches
' index i in the other. getIndicatorsCalculationIndicators and getIndicatorsBold cover the 12
' headline totals. getBold and getIndicator look indicators up by resultValue.name,
' isIndicatorDevelop sets a flag on selected instances, and getDefinition maps a sub-item key to
' its formula text.
Imports CalculateurAlsaren.Data

Namespace Data
''' <summary>
''' Marked Serializable so the whole result set can be serialized as one object graph; for
''' formatters that honour this attribute, every field's type must itself be serializable, including
''' any indicator type added later.
''' </summary>
<System.Serializable()> Public Class IndicatorsResult

    ''' <summary>
    ''' Used only as a separator in getIndicatorsCalculationIndicators, where the same instance is
    ''' added eleven times. It is absent from getIndicatorsDisplayed, so getIndicator and getBold
    ''' never match it, and isIndicatorDevelop leaves its flag unchanged.
    ''' </summary>
    Public upLine As New IndicatorSeedTraitment("up", "", "")
    Public seedTreatment As New IndicatorSeedTraitment("Traitement des semences", "%", "")
    ''' <summary>
    ''' IFTtotal has its own IndicatorIft type, while the four IFT breakdown fields below are plain
    ''' IndicatorResult. In getIndicatorsDisplayed they follow IFTtotal directly as its sub-rows.
    ''' </summary>
    Public IFTtotal As New IndicatorIft("IFT total", "", "Somme de tous les IFT rentrés")
    Public IFTherbicides As New IndicatorResult("IFT herbicides", "", "IFT herbicide de la culture + IFT de l'interculture")
    Public IFTinsecticides As New IndicatorResult("IFT insecticides", "", "IFT insecticide de la culture")
    Public IFTfungicides As New IndicatorResult("IFT fongicides", "", "IFT fongicide de la culture")
    Public IFTothers As New IndicatorResult("IFT autres", "", "IFT autre de la culture")
    ''' <summary>
    ''' The breakdown text for this total is not held in fields; it comes from the "Nrj ..." keys of
    ''' getDefinition.
    ''' </summary>
    Public energyCost As New IndicatorEnergyCost("Coût énergétique", "GJ/ha", "Somme (nombre de passages interventions i * coût NRJ intervention i) pour tous les passages listés dans les paramétrages + nb unité N minéral * coût NRJ unité N + qté d'eau apportée par l'irrigation * coût de l'unité apportée + coût NRJ en P de la culture *rendement + coût NRJ en K de la culture *rendement (=> directement paramétré selon les besoins de la culture)")
    Public energyEfficience As New IndicatorEnergyEfficience("Efficience énergétique", "", "Pouvoir calorifique (PCI) de la culture*rendement/coût énergétique de la culture")
    Public resultBascule As New IndicatorBasculeBilan("Bilan Bascule", "kg d'N /ha", "(Nombre d'unité d'azote minéral  + nombre unité azote organique) - rendement x exportations N par la culture(selon si exportations pailles/fanes ou non)")
    Public productGross As New IndicatorProductGross("Produit brut", "€/ha", "Rendement * prix de vente selon contexte choisi")
    ''' <summary>
    ''' This field appears in no list method. Only isIndicatorDevelop touches it, so getIndicator
    ''' cannot return it and getBold never reports it.
    ''' </summary>
    Public charges As New IndicatorCharges("Charges", "€/ha", "Toutes les charges")
    ''' <summary>
    ''' In getIndicatorsDisplayed this total is followed by seven sub-rows: the four phyto charges,
    ''' biological control, fertilizers and seeds.
    ''' </summary>
    Public chargeOperational As New IndicatorOperationnalCharge("Charges opérationnelles", "€/ha", "charges phyto + charges engrais + charges semences + coût éventuel engrais organique")
    Public chargePhytoHerbicides As New IndicatorResult("Charges phytosanitaires herbicides", "€/ha", "IFT * coût unité IFT pour chaque type d'intervention ou somme charges phytos si elles sont rentrées")
    Public chargePhytoInsecticides As New IndicatorResult("Charges phytosanitaires insecticides", "€/ha", "IFT * coût unité IFT pour chaque type d'intervention ou somme charges phytos si elles sont rentrées")
    Public chargePhytoFungicides As New IndicatorResult("Charges phytosanitaires fongicides", "€/ha", "IFT * coût unité IFT pour chaque type d'intervention ou somme charges phytos si elles sont rentrées")
    Public chargePhytoOthers As New IndicatorResult("Charges phytosanitaires autres", "€/ha", "IFT * coût unité IFT pour chaque type d'intervention ou somme charges phytos si elles sont rentrées")
    Public chargeBiologique As New IndicatorResult("Charges Lutte Biologique", "€/ha", "Charges de lutte biologique")
    Public chargeFertilizers As New IndicatorResult("Charges engrais", "€/ha", "Nb unité d'N minéral apportée * prix unité d'N selon contexte de prix choisi + coût P *rendement+ Coût K *rendement (=> directement paramétré selon les besoins de la culture)")
    Public chargeSeeds As New IndicatorResult("Charges semences", "€/ha", "densité de semis * prix de semences + coûts implantation cultures intermédiaires (coût unique pour une culture intermédiaire donnée)")
    ''' <summary>
    ''' Breakdown text for this total comes from the "CMMO ..." keys of getDefinition rather than
    ''' from sub-fields.
    ''' </summary>
    Public chargeMecanicalAndLabor As New IndicatorCMMO("CMMO (charges de mécanisation et de main d'œuvre)", "€/ha", "aaa")
    Public marginBrute As New IndicatorBruteMargin("Marge brute", "€/ha", "Produit brut  - Charges opérationnelles")
    Public marginDirect As New IndicatorDirectMargin("Marge directe", "€/ha", "Produit brut - charges opérationnelles - charges mécanisation")
    ''' <summary>
    ''' Followed in getIndicatorsDisplayed by the spray and mechanical-work counts. Per-operation
    ''' text uses the "Nb passages ..." keys of getDefinition.
    ''' </summary>
    Public passageNumber As New IndicatorPassagesNumber("Nombre de passages", "", "nombre de passages pour tous les passages listés dans les paramétrages ")
    Public passageNumberSpray As New IndicatorResult("Nombre de passages : Pulvérisation", "", "")
    Public passageNumberMecanicalWork As New IndicatorResult("Nombre de passages : travaux mécaniques", "", "Nombre de passages travaux du sol + nombre de passages travaux mécaniques")
    ''' <summary>
    ''' Followed in getIndicatorsDisplayed by the spray and mechanical-work times. Per-operation
    ''' text uses the "Tps passage ..." keys of getDefinition.
    ''' </summary>
    Public passageTime As New IndicatorPassagesTime("Temps de passage", "h/ha", "Pour tous les travaux listés dans la feuille 'travaux' et dont le nombre de passage est non nul, temps de passage = nombre de passages pour chaque travaux * temps de passage")
    Public passageTimeSpray As New IndicatorResult("Temps de passage : Pulvérisation", "h/ha", "nb passages pulvérisation * temps de passage pulvarisation")
    Public passageTimeMecanicalWork As New IndicatorResult("Temps de passage : travaux mécaniques", "h/ha", "Pour les travaux listés dans la feuille 'travaux', dans les rubriques 'travail du sol' et 'travaux mécaniques', temps de passage = nombre de passages pour chaque travaux * temps de passage")

    ''' <summary>
    ''' Builds a new list on each call, so callers may reorder or trim their copy without affecting
    ''' later calls. The order here must stay in step with getIndicatorsValuesDisplayedList. Adding
    ''' an indicator means inserting it at the same position in both methods, or values would pair
    ''' with the wrong labels. getIndicator also searches this list only.
    ''' </summary>
    Public Function getIndicatorsDisplayed() As List(Of IndicatorResult)
        Dim liste As New List(Of IndicatorResult)
        liste.Add(seedTreatment)
        liste.Add(IFTtotal)
        liste.Add(IFTherbicides)
        liste.Add(IFTinsecticides)
        liste.Add(IFTfungicides)
        liste.Add(IFTothers)
        liste.Add(energyCost)
        liste.Add(energyEfficience)
        liste.Add(resultBascule)
        liste.Add(productGross)
        liste.Add(chargeOperational)
        liste.Add(chargePhytoHerbicides)
        liste.Add(chargePhytoInsecticides)
        liste.Add(chargePhytoFungicides)
        liste.Add(chargePhytoOthers)
        liste.Add(chargeBiologique)
        liste.Add(chargeFertilizers)
        liste.Add(chargeSeeds)
        liste.Add(chargeMecanicalAndLabor)
        liste.Add(marginBrute)
        liste.Add(marginDirect)
        liste.Add(passageNumber)
        liste.Add(passageNumberSpray)
        liste.Add(passageNumberMecanicalWork)
        liste.Add(passageTime)
        liste.Add(passageTimeSpray)
        liste.Add(passageTimeMecanicalWork)
        Return liste
    End Function

    ''' <summary>
    ''' Returns 23 entries: the 12 headline totals with upLine placed between each pair, and no
    ''' sub-rows. IFTtotal comes before seedTreatment here, unlike in getIndicatorsDisplayed and
    ''' getIndicatorsBold, so code that aligns this list with the others by index would misalign.
    ''' </summary>
    Public Function getIndicatorsCalculationIndicators() As List(Of IndicatorResult)
        Dim liste As New List(Of IndicatorResult)
        liste.Add(IFTtotal)
        liste.Add(upLine)
        liste.Add(seedTreatment)
        liste.Add(upLine)
        liste.Add(energyCost)
        liste.Add(upLine)
        liste.Add(energyEfficience)
        liste.Add(upLine)
        liste.Add(resultBascule)
        liste.Add(upLine)
        liste.Add(productGross)
        liste.Add(upLine)
        liste.Add(chargeOperational)
        liste.Add(upLine)
        liste.Add(chargeMecanicalAndLabor)
        liste.Add(upLine)
        liste.Add(marginBrute)
        liste.Add(upLine)
        liste.Add(marginDirect)
        liste.Add(upLine)
        liste.Add(passageNumber)
        liste.Add(upLine)
        liste.Add(passageTime)
        Return liste
    End Function

    ''' <summary>
    ''' Sets indicatorDevelop to True on exactly six totals: IFTtotal, energyCost,
    ''' chargeOperational, chargeMecanicalAndLabor, passageNumber and passageTime. These are the
    ''' totals that have sub-rows in getIndicatorsDisplayed or families of keys in getDefinition.
    ''' All other listed fields are set False. upLine and the four IFT breakdown fields are not
    ''' assigned, so they keep whatever value they already had. The method must be called before
    ''' anything reads these flags.
    ''' </summary>
    Public Sub isIndicatorDevelop()
        IFTtotal.indicatorDevelop = True
        seedTreatment.indicatorDevelop = False
        energyCost.indicatorDevelop = True
        energyEfficience.indicatorDevelop = False
        resultBascule.indicatorDevelop = False
        productGross.indicatorDevelop = False
        charges.indicatorDevelop = False
        chargeOperational.indicatorDevelop = True
        chargePhytoHerbicides.indicatorDevelop = False
        chargePhytoInsecticides.indicatorDevelop = False
        chargePhytoFungicides.indicatorDevelop = False
        chargePhytoOthers.indicatorDevelop = False
        chargeBiologique.indicatorDevelop = False
        chargeFertilizers.indicatorDevelop = False
        chargeSeeds.indicatorDevelop = False
        chargeMecanicalAndLabor.indicatorDevelop = True
        marginBrute.indicatorDevelop = False
        marginDirect.indicatorDevelop = False
        passageNumber.indicatorDevelop = True
        passageNumberSpray.indicatorDevelop = False
        passageNumberMecanicalWork.indicatorDevelop = False
        passageTime.indicatorDevelop = True
        passageTimeSpray.indicatorDevelop = False
        passageTimeMecanicalWork.indicatorDevelop = False

    End Sub

    ''' <summary>
    ''' No return type is declared, so the function returns Object. Callers receive the formula
    ''' string for a known key, an empty string for an empty key, and Nothing for any other key.
    ''' </summary>
    Public Function getDefinition(ByVal declinaison As String)
        ' With the default Option Compare Binary, matching is exact and case-sensitive, accents
        ' and spacing included. A key that matches no Case exits the Select, and the function
        ' reaches its end, returning Nothing. Keys are grouped into families by prefix: Nrj, CMMO,
        ' Nb passages and Tps passage. Single keys cover the headline totals.
        Select Case declinaison
            ' An empty key is answered with an empty string rather than Nothing, so callers that
            ' look up a blank sub-item get displayable text.
            Case ""
                Return ""
            ' Nrj family, the energy-cost sub-items. Spelling is not uniform across the keys: "Nrj
            ' Recoltes Cultures P" has no accent while "Nrj Récoltes Cultures" does. A caller must
            ' pass each key exactly as written here.
            Case "Nrj Labour"
                Return "Si Labour = oui, coût NRJ labour * %"
            Case "Nrj Travaux superficiels"
                Return "Nombre de passages « Travaux superficiels » * coût NRJ travail superficiel sans labour"
            Case "Nrj Décompactage"
                Return "Si Décompactage = oui, coûts NRJ décompactage * %"
            Case "Nrj Rouleau"
                Return "Si Rouleau = oui, coût NRJ rouleau * %"
            Case "Nrj Semis Culture Intermédiaire"
                Return "Si espèce semée rubrique « implantation éventuelle d'une culture intermédiaire » # sol nu, coût NRJ du matériel choisi * %"
            Case "Nrj Semis Cultures"
                Return "Coût NRJ semis en fonction du matériel utilisé rubrique « semis de la culture principale » * %"
            Case "Nrj Pulvérisation"
                Return "Nombre de passages rubriques « herbicides » en interculture et en culture, « insecticides », « fongicides » et « autres »* coût NRJ pulvérisation"
            Case "Nrj Bineuse"
                Return "Nombre de passages Bineuse * coût NRJ bineuse "
            Case "Nrj Herse Etrille"
                Return "Nombre de passages Herse étrille* coût NRJ herse étrille"
            Case "Nrj Houe Rotative"
                Return "Nombre de passages Houe rotative * coût NRJ houe rotative"
            Case "Nrj Recoltes Cultures P"
                Return "Exportations P récoltes OU quantité P apportée si renseignée * coût NRJ P"
            Case "Nrj Recoltes cultures K"
                Return "Exportations K récoltes OU quantité K apportée si renseignée * coût NRJ K"
            Case "Nrj Fertilisation Engrais"
                Return "quantité azote apporté * Cout NRJ engrais N – référence ammonitrate"
            Case "Nrj Fertilisation Minérale"
                Return "Nombre d'apports rubrique « fertilisation minérale » * coût NRJ épandage engrais minéral"
            Case "Nrj Fertilisation Fumier"
                Return "Nombre d'apports de fumier * coût NRJ épandage fumier"
            Case "Nrj Fertilisation Lisier"
                Return "Nombre d'apports de lisier * coût NRJ épandage lisier"
            Case "Nrj Récoltes Cultures"
                Return "Coût NRJ du matériel en fonction du matériel utilisé rubrique « récolte – cultures annuelles » * %"
            Case "Nrj Broyage Pailles Chaumes"
                Return "Si Broyage ou rebroyage des pailles/chaumes = oui,  Coût NRJ broyage * %"
            Case "Nrj Mode Destruction Culture Intermédiaire"
                Return "Si Mode de destruction de la culture intermédiaire = broyage, coûts NRJ broyage*% "
            Case "Nrj Récoltes Foin"
                Return "Nombre de récoltes foin * coûts NRJ récolte foin"
            Case "Nrj Récoltes Ensilage"
                Return "Nombre d'ensilage * coût NRJ « récolte ensilage »"
            Case "Nrj Récoltes Fauche Entretien"
                Return "Nombre de fauches * coûts NRJ fauche/entretien"
            Case "Nrj Irrigation"
                Return "Quantité d'eau apportée * coût NRJ irrigation"

                '################################################################################
            Case "Efficience énergétique"
                ' These keys, like "Produit brut", "Marge brute" and "Marge directe" below, equal
                ' the labels given to the matching fields. A field's label can therefore be used
                ' directly as the key.
                Return "PCI de la culture * Rendement / Coût énergétique"
            Case "Bilan Bascule"
                Return "Quantité d'azote minéral apportée + Quantité d’azote organique apportée - Rendement grain * % * %pailles exportées * coefficient d’exportation grain +pailles/fanes - Rendement grain * % * (1- %pailles exportées) * coefficient d'exportation grain + Rendement fourrage * % * coefficient d'exportation"

                '################################################################################
            Case "Produit brut"
                Return "Rendement * % * Prix de vente en fonction de la culture et du contexte de prix de vente de la récolte choisi"

                '################################################################################
            Case "charges phyto herbicides"
                ' The charge keys are lowercase and shorter than the field labels. For example,
                ' the field chargePhytoHerbicides is labelled "Charges phytosanitaires
                ' herbicides", but its key here is "charges phyto herbicides", so the label cannot
                ' be passed as the key.
                Return "Si charges renseignées, charges phytosanitaires herbicides = charges (rubrique désherbage chimique en interculture) + charges (rubrique herbicides), sinon charges phytosanitaires herbicides = IFT (rubriques désherbage chimique en interculture +herbicides)* coût IFT herbicides en fonction de l'espèce semée"
            Case "charges phyto insecticides"
                Return "Si charges renseignées, charges phytosanitaires insecticides = charges (rubrique insecticides), sinon charges phytosanitaires insecticides = IFT (rubrique insecticides)* coût IFT insecticides en fonction de l'espèce semée "
            Case "charges phyto fongicides"
                Return "Si charges renseignées, charges phytosanitaires fongicides = charges (rubrique fongicides), sinon charges phytosanitaires fongicides = IFT (rubrique fongicides)* coût IFT fongicides en fonction de l'espèce semée"
            Case "charges phyto autres"
                Return "Si charges renseignées, charges phytosanitaires autres = charges (rubrique autres ), sinon charges phytosanitaires autres = IFT (rubrique autres)* coût IFT autres en fonction de l'espèce semée"
            Case "charges lutte biologique"
                Return "Si charges renseignées, charges luttes biologique = charges (rubrique luute biologique )"
            Case "charges engrais"
                Return "Quantité d'azote minéral apportée * coût en N en fonction du contexte de prix d'achat des intrants + coûts de la fertilisation organique + (coûts en P en fonction de l'espèce semée et du contexte de prix d'achat des intrants * coefficient exportation P de la culture + coûts en K en fonction de l'espèce semée et du contexte de prix d'achat des intrants * coefficient exportation K de la culture) * rendement"
            Case "charges semences"
                Return "Coûts en fonction espèce semée en culture intermédiaire + densité de semis * % * coûts semences en fonction espèce semée en culture principale * k"

                '################################################################################
            Case "CMMO Labour"
                ' CMMO family. It largely mirrors the Nrj keys, but mineral spreading is keyed
                ' "CMMO Epandage engrais" where the Nrj family uses "Nrj Fertilisation Minérale".
                ' There are no CMMO counterparts for the P, K or "Fertilisation Engrais" energy
                ' keys.
                Return "Si Labour = oui, CMMO labour*% "
            Case "CMMO Travaux superficiels"
                Return "Nombre de passages « Travaux superficiels » * CMMO travail superficiel sans labou"
            Case "CMMO Décompactage"
                Return "Si Décompactage = oui, CMMO décompactage *% "
            Case "CMMO Rouleau"
                Return "Si Rouleau =oui, CMMO rouleau *%"
            Case "CMMO Semis Culture Intermédiaire"
                Return "Si espèce semée rubrique « implantation éventuelle d'une culture intermédiaire » ≠ sol nu, CMMO du matériel choisi * %"
            Case "CMMO Semis Cultures"
                Return "CMMO semis en fonction du matériel utilisérubrique « semis de la culture principale » * %"
            Case "CMMO Pulvérisation"
                Return "Nombre de passages rubriques « herbicides » en interculture et en culture, « insecticides », « fongicides » et « autres » * CMMO pulvérisation"
            Case "CMMO Bineuse"
                Return "Nombre de passages Bineuse * CMMO bineuse"
            Case "CMMO Herse Etrille"
                Return "Nombre de passages Herse étrille* CMMO herse étrille"
            Case "CMMO Houe Rotative"
                Return "Nombre de passages Houe rotative * CMMO houe rotative"
            Case "CMMO Epandage engrais"
                Return "Nombre d'apports rubrique « fertilisation minérale » * CMMO épandage engrais minéral"
            Case "CMMO Fertilisation Fumier"
                Return "Nombre d'apports de fumier * CMMO épandage fumier"
            Case "CMMO Fertilisation Lisier"
                Return "Nombre d'apports de lisier * CMMO épandage lisier "
            Case "CMMO Récoltes Cultures"
                Return "CMMO récolte en fonction du matériel utilisé rubrique « récolte – cultures annuelles » * %"
            Case "CMMO Broyage Pailles Chaumes"
                Return "Si Broyage ou rebroyage des pailles/chaumes = oui, CMMO broyage * %"
            Case "CMMO Mode Destruction Culture Intermédiaire"
                Return "Si Mode de destruction de la culture intermédiaire = broyage, CMMO broyage * %"
            Case "CMMO Récoltes Foin"
                Return "Nombre de récoltes foin * CMMO récolte foin"
            Case "CMMO Récoltes Ensilage"
                Return "Nombre d'ensilage * CMMO « récolte ensilage »"
            Case "CMMO Récoltes Fauche Entretien"
                Return "Nombre de fauches * CMMO fauche/entretien"
            Case "CMMO Irrigation"
                Return "Quantité d'eau apportée * CMMO irrigation "
                '################################################################################
            Case "Marge brute"
                ' Text for the same difference that the marginBrute field carries in its own
                ' formula string.
                Return "Produit brut - Charges opérationnelles"
                '################################################################################
            Case "Marge directe"
                ' Defined as gross margin minus CMMO. Expanded through the "Marge brute" entry,
                ' this is gross product minus operational charges minus CMMO, which agrees with
                ' the text stored in the marginDirect field.
                Return "Marge brute - CMMO"
                '################################################################################
            Case "Nb passages Labour"
                ' Nb passages family. It uses plural "passages", and its harvest keys differ from
                ' the Nrj and CMMO families: "Récolte Foin" is singular, and "Fauche Entretien"
                ' has no "Récoltes" prefix.
                Return "Si Labour = oui, nombre de passage * % "
            Case "Nb passages Travaux superficiels"
                Return "Nombre de passages « Travaux superficiels » "
            Case "Nb passages Décompactage"
                Return "Si Décompactage = oui, nombre de passage * % "
            Case "Nb passages Rouleau"
                Return "Si Rouleau =oui, nombre de passage * % "
            Case "Nb passages Semis Culture Intermédiaire"
                Return "Si espèce semée rubrique « implantation éventuelle d'une culture intermédiaire » ≠ sol nu et repousses, 1 * %"
            Case "Nb passages Semis Cultures"
                Return "Nombre de passage rubrique « semis de la culture principale » "
            Case "Nb passages Pulvérisation"
                Return "Nombre de passages rubriques « herbicides » en interculture et en culture, « insecticides », « fongicides » et « autres » "
            Case "Nb passages Bineuse"
                Return "Nombre de passages Bineuse "
            Case "Nb passages Herse Etrille"
                Return "Nombre de passages Herse étrille"
            Case "Nb passages Houe Rotative"
                Return "Nombre de passages Houe rotative "
            Case "Nb passages Epandage engrais"
                Return "Nombre d'apportsrubrique « fertilisation minérale »"
            Case "Nb passages Fertilisation Fumier"
                Return "Nombre d'apports de fumier"
            Case "Nb passages Fertilisation Lisier"
                Return "Nombre d'apports de lisier "
            Case "Nb passages Récoltes Cultures"
                Return "Nombre de passages passage rubrique « récolte – cultures annuelles » * %"
            Case "Nb passages Broyage Pailles Chaumes"
                Return "Si broyage ou rebroyage des pailles/chaumes = oui, nombre de passage * % "
            Case "Nb passages Mode Destruction Culture Intermédiaire"
                Return "Si Mode de destruction de la culture intermédiaire = broyage, nombre de passage * % "
            Case "Nb passages Récolte Foin"
                ' For these three harvest keys the returned text is the key itself.
                Return "Nb passages Récolte Foin"
            Case "Nb passages Récolte Ensilage"
                Return "Nb passages Récolte Ensilage"
            Case "Nb passages Fauche Entretien"
                Return "Nb passages Fauche Entretien"

                '################################################################################
            Case "Tps passage Labour"
                ' Tps passage family. It uses singular "passage". It has both "Epandage engrais"
                ' and an unaccented "Fertilisation Minerale" key, so either spelling resolves
                ' here, while the other families accept only their own spelling.
                Return "Si Labour = oui, temps de passage labour * %"
            Case "Tps passage Travaux superficiels"
                Return "Nombre de passages « Travaux superficiels » * temps de passage travail superficiel sans labour"
            Case "Tps passage Décompactage"
                Return "Si Décompactage = oui, temps de passage décompactage * %"
            Case "Tps passage Rouleau"
                Return "Si Rouleau =oui, temps de passage rouleau * %"
            Case "Tps passage Semis Culture Intermédiaire"
                Return "Si espèce semée rubrique « implantation éventuelle d'une culture intermédiaire » ≠ sol nu, temps de passage du matériel choisi * %"
            Case "Tps passage Semis Cultures"
                Return "temps de passage semis en fonction du matériel utilisé rubrique « semis de la culture principale » * %"
            Case "Tps passage Pulvérisation"
                Return "Nombre de passages rubriques « herbicides » ( culture et interculture), « insecticides », « fongicides » et « autres »* temps de passage pulvérisation"
            Case "Tps passage Bineuse"
                Return "Nombre de passages Bineuse * temps de passage bineuse"
            Case "Tps passage Herse Etrille"
                Return "Nombre de passages Herse étrille* temps de passage herse étrille"
            Case "Tps passage Houe Rotative"
                Return "Nombre de passages Houe rotative * temps de passage houe  rotative"
            Case "Tps passage Epandage engrais"
                Return "Nombre d'apports rubrique « fertilisation minérale »* temps de passage épandage engrais minéral"
            Case "Tps passage Fertilisation Minerale"
                Return "Nombre d'apports de Fertilisation Minerale * temps de passage Fertilisation Minerale"
            Case "Tps passage Fertilisation Fumier"
                Return "Nombre d'apports de fumier * temps de passage épandage fumier"
            Case "Tps passage Fertilisation Lisier"
                Return "Nombre d'apports de lisier * temps de passage épandage lisier"
            Case "Tps passage Récoltes Cultures"
                Return "Temps de passage du matériel en fonction du matériel utilisé rubrique « récolte – cultures annuelles » * %"
            Case "Tps passage Broyage Pailles Chaumes"
                Return "Si Broyage ou rebroyage des pailles/chaumes = oui,  temps de passage broyage * %"
            Case "Tps passage Mode Destruction Culture Intermédiaire"
                Return "Si Mode de destruction de la culture intermédiaire = broyage, temps de passage broyage* %"
            Case "Tps passage Récolte Foin"
                Return "Nb passages Récolte foin * temps de passage Récolte foin"
            Case "Tps passage Récolte Ensilage"
                Return "Nb passages Récolte Ensilage* temps de passgae récolte/ensilage"
            Case "Tps passage Fauche Entretien"
                Return "Nb passages Fauche entretien * temps de passage Fauche entretien"
        End Select


    End Function
    ''' <summary>
    ''' Returns the values for getIndicatorsDisplayed in the same 27 positions. Each call recomputes
    ''' every value through getResultValue, so the list reflects the state of the indicators at the
    ''' moment of the call.
    ''' </summary>
    Public Function getIndicatorsValuesDisplayedList() As List(Of Double)
        Dim liste As New List(Of Double)
        ' Math.Round with one decimal uses the .NET default midpoint rule, round-half-to-even. For
        ' example, 2.25 becomes 2.2 and 2.75 becomes 2.8, not 2.3 and 2.8.
        liste.Add(Math.Round(seedTreatment.getResultValue(), 1))
        liste.Add(Math.Round(IFTtotal.getResultValue(), 1))
        liste.Add(Math.Round(IFTherbicides.getResultValue(), 1))
        liste.Add(Math.Round(IFTinsecticides.getResultValue(), 1))
        liste.Add(Math.Round(IFTfungicides.getResultValue(), 1))
        liste.Add(Math.Round(IFTothers.getResultValue(), 1))
        liste.Add(Math.Round(energyCost.getResultValue(), 1))
        liste.Add(Math.Round(energyEfficience.getResultValue(), 1))
        liste.Add(Math.Round(resultBascule.getResultValue(), 1))
        liste.Add(Math.Round(productGross.getResultValue(), 1))
        liste.Add(Math.Round(chargeOperational.getResultValue(), 1))
        liste.Add(Math.Round(chargePhytoHerbicides.getResultValue(), 1))
        liste.Add(Math.Round(chargePhytoInsecticides.getResultValue(), 1))
        liste.Add(Math.Round(chargePhytoFungicides.getResultValue(), 1))
        liste.Add(Math.Round(chargePhytoOthers.getResultValue(), 1))
        liste.Add(Math.Round(chargeBiologique.getResultValue(), 1))
        liste.Add(Math.Round(chargeFertilizers.getResultValue(), 1))
        liste.Add(Math.Round(chargeSeeds.getResultValue(), 1))
        liste.Add(Math.Round(chargeMecanicalAndLabor.getResultValue(), 1))
        liste.Add(Math.Round(marginBrute.getResultValue(), 1))
        liste.Add(Math.Round(marginDirect.getResultValue(), 1))
        liste.Add(Math.Round(passageNumber.getResultValue(), 1))
        liste.Add(Math.Round(passageNumberSpray.getResultValue(), 1))
        liste.Add(Math.Round(passageNumberMecanicalWork.getResultValue(), 1))
        liste.Add(Math.Round(passageTime.getResultValue(), 1))
        liste.Add(Math.Round(passageTimeSpray.getResultValue(), 1))
        liste.Add(Math.Round(passageTimeMecanicalWork.getResultValue(), 1))
        Return liste
    End Function

    ''' <summary>
    ''' Returns the same 12 totals as getIndicatorsCalculationIndicators, without separators, and
    ''' with seedTreatment first. getBold rebuilds this list on every call to decide which rows are
    ''' bold.
    ''' </summary>
    Public Function getIndicatorsBold() As List(Of IndicatorResult)
        Dim liste As New List(Of IndicatorResult)
        liste.Add(seedTreatment)
        liste.Add(IFTtotal)
        liste.Add(energyCost)
        liste.Add(energyEfficience)
        liste.Add(resultBascule)
        liste.Add(productGross)
        liste.Add(chargeOperational)
        liste.Add(chargeMecanicalAndLabor)
        liste.Add(marginBrute)
        liste.Add(marginDirect)
        liste.Add(passageNumber)
        liste.Add(passageTime)
        Return liste
    End Function

    ''' <summary>
    ''' Compares indicatorName with resultValue.name of each bold indicator. For example, the name
    ''' held by marginBrute gives True, while the name of chargeSeeds, a sub-row, gives False. An
    ''' empty or unknown name gives False.
    ''' </summary>
    Public Function getBold(ByVal indicatorName As String) As Boolean
        Dim bold As Boolean = False
        ' The loop has no Exit For and runs over all 12 entries even after a match. The result is
        ' still True as soon as any entry matches, because bold is never reset to False.
        For Each indic As IndicatorResult In getIndicatorsBold()
            If indic.resultValue.name = indicatorName Then
                bold = True
            End If
        Next
        Return bold

    End Function


    ''' <summary>
    ''' Searches only getIndicatorsDisplayed, so upLine and charges can never be found. The argument
    ''' is passed ByRef, but the method only reads it.
    ''' </summary>
    Public Function getIndicator(ByRef indicatorName As String) As IndicatorResult
        Dim liste As List(Of IndicatorResult) = getIndicatorsDisplayed()
        ' Fallback returned when no name matches: a freshly constructed IndicatorResult instead of
        ' Nothing. Callers therefore get an object back for unknown names and must tell it apart
        ' from a real indicator themselves.
        Dim indicatorToSend As New IndicatorResult()
        For Each indic As IndicatorResult In liste
            ' The first match in display order wins and ends the search. If two indicators ever
            ' shared a name, the one earlier in getIndicatorsDisplayed would be returned.
            If indic.resultValue.name = indicatorName Then
                indicatorToSend = indic
                Exit For
            End If
        Next
        Return indicatorToSend
    End Function

End Class
End Namespace
