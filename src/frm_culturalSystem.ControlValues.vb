' Maps an input control on the cultural-system form back to the text of the value currently stored
' for it in the data model. CompleteItksValue works only from the control's Name. A year suffix
' selects an entry of currentCultureSystem.itkList. A section marker (interculture, main-crop
' sowing, fertilisation, protection, irrigation, harvest, multi-year harvest, observations) picks
' a branch, and the full control pattern inside that branch picks one field. Controls hosted on
' tab pages also use getIndexTabControlFromControlName to choose which sowing or harvest entry to
' read. Fields still holding the model's unset markers (-1, an empty string, or an incomplete
' yes/no) yield the literal text "nothing" instead of a value.
Imports CalculateurAlsaren.Data
Partial Public Class frm_culturalSystem
    Inherits System.Windows.Forms.Form

#Region "vars"

#End Region

#Region "private functions"


    ''' <summary>
    ''' Returns the stored value for control as text, or "nothing" when the name matches no handled
    ''' field or the field is unset. Every test is a substring test with Contains, so what separates
    ''' similar controls is the full pattern with its type prefix (ComboBox_, NumericUpDown_,
    ''' TextBox_, Label_). For example, "NumericUpDown_..._TravauxSolLabourFrequency" is not caught
    ''' by the "ComboBox_..._TravauxSolLabour" pattern. Once a section marker matches, that section
    ''' returns, so later sections never see the control.
    ''' </summary>
    Private Function CompleteItksValue(ByVal control As Control) As String

        ' 999 marks a control whose name has no year suffix. Only the observations branch tests
        ' for it, and there it selects the system-wide observations. Every other lookup indexes
        ' itkList with whatever year holds.
        Dim year As Integer = 999
        ' The year is parsed only when the name contains "_y"; getYearFromControlName turns that
        ' part of the name into the itkList index used by the lookups below.
        If control.Name.Contains("_y") Then
            year = getYearFromControlName(control.Name)
        End If

        ' Default result shared by every branch. It survives unchanged when no pattern matches,
        ' when a branch treats the control as not handled, or when the model field still holds its
        ' unset marker.
        Dim str As String = "nothing"

        ' Tested before TextBox_NomItk and left empty, so such a combo box keeps the default text.
        ' Neither of these two branches returns, so the control still runs through the section
        ' tests below.
        If control.Name.Contains("useless_ComboBoxCulture") Then
            'innutereste...
        ElseIf control.Name.Contains("TextBox_NomItk") Then
            ' An empty ITK name counts as unset and leaves "nothing" in place.
            If currentCultureSystem.itkList(year).itkName.getValue <> "" Then
                str = currentCultureSystem.itkList(year).itkName.getValue
            End If
        End If

        'management interculture
        If control.Name.Contains("_IntercultureManagement_") Then

            ' Interculture fields sit directly on the yearly ITK entry, with no tab index. Yes/no
            ' fields are guarded by isCompleted, so an unanswered question shows "nothing" rather
            ' than the text for false.
            If control.Name.Contains("ComboBox_IntercultureManagement_BroyagePostMoisson") Then
                If currentCultureSystem.itkList(year).intermediateCulture_PostHarvest_GrindingStraw.value.isCompleted Then
                    ' getFrenchYesNoFromBoolean turns the stored booleanValue into French yes/no
                    ' text for the combo box.
                    str = getFrenchYesNoFromBoolean(currentCultureSystem.itkList(year).intermediateCulture_PostHarvest_GrindingStraw.value.booleanValue)
                End If
            ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency") Then
                ' -1 is the unset marker for numeric fields. Any other number, including 0, is
                ' returned.
                If currentCultureSystem.itkList(year).intermediateCulture_PostHarvest_GrindingStrawFrequency.value <> -1 Then
                    ' The number becomes a String by implicit conversion, so if the value is
                    ' fractional its decimal separator follows the current culture.
                    str = currentCultureSystem.itkList(year).intermediateCulture_PostHarvest_GrindingStrawFrequency.value
                End If

            ElseIf control.Name.Contains("ComboBox_IntercultureManagement_EspeceSemee") Then
                ' The sown species is identified by the name of the stored culture parameters; an
                ' empty name means no species was chosen.
                If currentCultureSystem.itkList(year).intermediateCulture_Implant_Parameters.name <> "" Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_Implant_Parameters.name
                End If
            ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_EspeceSemeeFrequency") Then
                ' Frequency spinners sit beside their combo box and are filled independently, so a
                ' frequency can be shown even when the matching choice is unset.
                If currentCultureSystem.itkList(year).intermediateCulture_Implant_ParametersFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_Implant_ParametersFrequency.value
                End If
            ElseIf control.Name.Contains("ComboBox_IntercultureManagement_MaterielUtilise") Then
                ' Equipment is shown by its workName; an empty workName leaves the default.
                If currentCultureSystem.itkList(year).intermediateCulture_Implant_Material.workName <> "" Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_Implant_Material.workName
                End If

            ElseIf control.Name.Contains("useless_ComboBox_IntercultureManagement_ModeDestructionInterculture") Then
                'modedestruc
                If currentCultureSystem.itkList(year).intermediateCulture_Implant_Destruction.value <> "" Then
                    ' Both the useless_ combo box and the TextBox below read
                    ' intermediateCulture_Implant_Destruction. Neither pattern contains the other,
                    ' so each control reaches exactly one of the two branches and both get
                    ' identical text.
                    str = currentCultureSystem.itkList(year).intermediateCulture_Implant_Destruction.value
                End If
            ElseIf control.Name.Contains("TextBox_IntercultureManagement_ModeDestructionInterculture") Then
                'modedestruc
                If currentCultureSystem.itkList(year).intermediateCulture_Implant_Destruction.value <> "" Then
                    ' The destruction mode is text, so its unset marker is the empty string rather
                    ' than -1.
                    str = currentCultureSystem.itkList(year).intermediateCulture_Implant_Destruction.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_DesherbageChimiqueIft") Then
                ' For chemical weeding IFT, passage count and charges, the -1 test reads value,
                ' but the returned text comes from getMaxValueAndZero rather than from value.
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.value <> -1 Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.getMaxValueAndZero()
                End If
            ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages") Then
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.getMaxValueAndZero()
                End If
            ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges") Then
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value <> -1 Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.getMaxValueAndZero()
                End If
            ElseIf control.Name.Contains("ComboBox_IntercultureManagement_TravauxSolLabour") Then
                ' Tillage, unpacking and rolling share one pattern: a yes/no combo box guarded by
                ' isCompleted and a Frequency spinner guarded by -1.
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_Tillage.value.isCompleted Then
                    str = getFrenchYesNoFromBoolean(currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_Tillage.value.booleanValue)
                End If
            ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency") Then
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_TillageFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_TillageFrequency.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels") Then
                ' Superficial work has no yes/no question; only its passage count is stored and
                ' shown.
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.value
                End If
            ElseIf control.Name.Contains("ComboBox_IntercultureManagement_TravauxSolDecompactage") Then
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_Unpacking.value.isCompleted Then
                    str = getFrenchYesNoFromBoolean(currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_Unpacking.value.booleanValue)
                End If
            ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency") Then
                ' Same -1 rule as the other frequency fields of this section.
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency.value
                End If
            ElseIf control.Name.Contains("ComboBox_IntercultureManagement_TravauxSolRouleau") Then
                ' Rolling is the last interculture field handled; any other interculture control
                ' falls through to the section's return.
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_Rolling.value.isCompleted Then
                    str = getFrenchYesNoFromBoolean(currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_Rolling.value.booleanValue)
                End If
            ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency") Then
                If currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_RollingFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).intermediateCulture_SemisPreparation_SoilWork_RollingFrequency.value
                End If
            End If
            ' Returns even when no interculture pattern matched, so an unknown control of this
            ' section gets "nothing" and never reaches later sections.
            Return str
        End If

        'principal culture semis
        If control.Name.Contains("_SemisCulturePrincipale_") Then

            ' Main-crop sowing can hold several sowings, one per tab page. The TabControl itself
            ' carries no value and gets the default text.
            If control.Name.Contains("TabControl_SemisCulturePrincipale_Semis") Then
                Return str 'not handle
            End If

            If control.Name.Contains("useless_ComboBox_SemisCulturePrincipale_DateSemis") Then


                ' getIndexTabControlFromControlName reads the tab position from the control's name
                ' and selects the matching entry of principalCultureSemis_itksSemisParameters, so
                ' one field pattern serves every tab page. The sowing date is stored as text, so
                ' empty means unset.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_Date.value <> "" Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_Date.value
                End If
            ElseIf control.Name.Contains("TextBox_SemisCulturePrincipale_DateSemis") Then
                ' Same date source as the useless_ combo branch above; the TextBox and the combo
                ' box show identical text.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_Date.value <> "" Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_Date.value
                End If

            ElseIf control.Name.Contains("ComboBox_SemisCulturePrincipale_EspeceSemee") Then
                ' The species name comes from the cultureParameters attached to this tab's sowing.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).cultureParameters.name <> "" Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).cultureParameters.name
                End If
            ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency") Then
                ' Frequency of the sown species on this tab page, -1 meaning unset.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_CultureFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_CultureFrequency.value
                End If
            ElseIf control.Name.Contains("ComboBox_SemisCulturePrincipale_MaterielUtilise") Then
                ' Sowing equipment for this tab page, shown by its workName.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_Material.workName <> "" Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_Material.workName
                End If
            ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees") Then
                ' Number of different species sown on this tab page.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_NumberDifferentSpeciesSown.value <> -1 Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_NumberDifferentSpeciesSown.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_DensiteSemis") Then
                ' Sowing density is numeric. Its unit is shown separately by the Label branch
                ' further down.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_SemisDensity.value <> -1 Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_SemisDensity.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_EcartementRangs") Then
                ' Row spacing for this tab page; 0 is a real value and is returned as "0".
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_RowsSpacing.value <> -1 Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_RowsSpacing.value
                End If
            ElseIf control.Name.Contains("ComboBox_SemisCulturePrincipale_TraitementSemences") Then
                ' Seed treatment is a yes/no answer, shown only once isCompleted is set.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_seedsTreatment.value.isCompleted Then
                    str = getFrenchYesNoFromBoolean(currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_seedsTreatment.value.booleanValue)
                End If
            ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency") Then
                ' Frequency that accompanies the seed-treatment answer.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_seedsTreatmentFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_seedsTreatmentFrequency.value
                End If
            ElseIf control.Name.Contains("Label_SemisCulturePrincipale_DensiteSemisSpe") Then
                ' The label beside the density spinner shows semisDensityUnit from the chosen
                ' species' cultureParameters. It is read from the species, not stored on the
                ' sowing, and stays "nothing" until a species with a unit is set.
                If currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).cultureParameters.semisDensityUnit <> "" Then
                    str = currentCultureSystem.itkList(year).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).cultureParameters.semisDensityUnit
                End If
            End If
            ' Returns even when no sowing pattern matched.
            Return str
        End If

        'fertilisation
        If control.Name.Contains("_fertilisation_") Then
            ' Fertilisation values are per year only, with no tab index: the mineral quantities,
            ' application count and cost, then the organic counterparts.
            If control.Name.Contains("NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee") Then

                ' Each field uses the same rule. For example,
                ' fertilizerMineral_QuantityNitrogenImput.value = 120 gives "120", 0 gives "0",
                ' and -1 gives "nothing".
                If currentCultureSystem.itkList(year).fertilizerMineral_QuantityNitrogenImput.value <> -1 Then
                    str = currentCultureSystem.itkList(year).fertilizerMineral_QuantityNitrogenImput.value

                End If
            ElseIf control.Name.Contains("NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee") Then


                ' Same -1 rule for phosphorus.
                If currentCultureSystem.itkList(year).fertilizerMineral_QuantityPhosphoreImput.value <> -1 Then
                    str = currentCultureSystem.itkList(year).fertilizerMineral_QuantityPhosphoreImput.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_fertilisation_MineraleQuantitePotasseApportee") Then


                If currentCultureSystem.itkList(year).fertilizerMineral_QuantityPotasseImput.value <> -1 Then
                    str = currentCultureSystem.itkList(year).fertilizerMineral_QuantityPotasseImput.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_fertilisation_MineraleNombreApports") Then


                ' Number of mineral applications, returned as stored.
                If currentCultureSystem.itkList(year).fertilizerMineral_ImputNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).fertilizerMineral_ImputNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_fertilisation_MineraleCoutFertilisation") Then


                If currentCultureSystem.itkList(year).fertilizerMineral_FertilisationCost.value <> -1 Then
                    str = currentCultureSystem.itkList(year).fertilizerMineral_FertilisationCost.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee") Then


                ' Organic inputs start here and are read from the fertilizerOrganical_ fields of
                ' the same yearly entry.
                If currentCultureSystem.itkList(year).fertilizerOrganical_QuantityNitrogenImput.value <> -1 Then
                    str = currentCultureSystem.itkList(year).fertilizerOrganical_QuantityNitrogenImput.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_fertilisation_OrganiqueNombreApportFumier") Then


                ' The two organic application counts are separate fields, one per organic input
                ' type.
                If currentCultureSystem.itkList(year).fertilizerOrganical_ImputNumberFumier.value <> -1 Then
                    str = currentCultureSystem.itkList(year).fertilizerOrganical_ImputNumberFumier.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_fertilisation_OrganiqueNombreApportLisier") Then


                If currentCultureSystem.itkList(year).fertilizerOrganical_ImputNumberLisier.value <> -1 Then
                    str = currentCultureSystem.itkList(year).fertilizerOrganical_ImputNumberLisier.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_fertilisation_OrganiqueCoutFertilisation") Then

                ' Organic cost is the last fertilisation field handled.
                If currentCultureSystem.itkList(year).fertilizerOrganical_FerlitizerCost.value <> -1 Then
                    str = currentCultureSystem.itkList(year).fertilizerOrganical_FerlitizerCost.value
                End If
            End If
            ' Returns even when no fertilisation pattern matched.
            Return str
        End If

        'protection
        If control.Name.Contains("_ProtectionCulture_") Then

            ' Chemical protection is split into herbicides, insecticides, fungicides and others,
            ' each with IFT, passage count and charges. Unlike the interculture weeding fields,
            ' these return value directly, not getMaxValueAndZero.
            If control.Name.Contains("NumericUpDown_ProtectionCulture_HerbicidesIft") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Herbicides_IFT.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Herbicides_IFT.value

                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_HerbicidesNombrePassages") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Herbicides_PassageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Herbicides_PassageNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_HerbicidesCharges") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Herbicides_Charges.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Herbicides_Charges.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_InsecticidesIft") Then


                ' The insecticides group uses the same three-field layout as herbicides.
                If currentCultureSystem.itkList(year).cultureProtectionChimical_Insecticides_IFT.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Insecticides_IFT.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_InsecticidesNombrePassages") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Insecticides_PassageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Insecticides_PassageNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_InsecticidesCharges") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Insecticides_Charges.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Insecticides_Charges.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_fongicidesIft") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Fungicides_IFT.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Fungicides_IFT.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_fongicidesNombrePassages") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Fungicides_PassageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Fungicides_PassageNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_fongicidesCharges") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Fungicides_Charges.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Fungicides_Charges.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_AutresIft") Then


                ' The "others" group closes the chemical protection fields.
                If currentCultureSystem.itkList(year).cultureProtectionChimical_Others_IFT.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Others_IFT.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_AutresNombrePassages") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Others_PassageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Others_PassageNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_AutresCharges") Then


                If currentCultureSystem.itkList(year).cultureProtectionChimical_Others_Charges.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionChimical_Others_Charges.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_MecaniqueBineuse") Then


                ' Mechanical protection stores only a passage count for each of its three tools.
                If currentCultureSystem.itkList(year).cultureProtectionMecanical_Bineuse_PassageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionMecanical_Bineuse_PassageNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille") Then


                If currentCultureSystem.itkList(year).cultureProtectionMecanical_HerseEtrille_PassageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionMecanical_HerseEtrille_PassageNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_MecaniqueHoueRotative") Then


                If currentCultureSystem.itkList(year).cultureProtectionMecanical_HoueRotative_PassageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionMecanical_HoueRotative_PassageNumber.value
                End If
            ElseIf control.Name.Contains("ComboBox_ProtectionCulture_BiologiqueMoyenLutte") Then

                ' The biological protection means is stored as text, so its unset marker is the
                ' empty string rather than -1.
                If currentCultureSystem.itkList(year).cultureProtectionBiologicial.value <> "" Then
                    str = currentCultureSystem.itkList(year).cultureProtectionBiologicial.value

                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency") Then


                ' Its frequency is a separate numeric field with the usual -1 marker.
                If currentCultureSystem.itkList(year).cultureProtectionBiologicialFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionBiologicialFrequency.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_BiologiqueCharges") Then


                ' The biological charges field is spelled differently from the means field above;
                ' both belong to the same yearly entry.
                If currentCultureSystem.itkList(year).cultureProtectionBiological_Charges.value <> -1 Then
                    str = currentCultureSystem.itkList(year).cultureProtectionBiological_Charges.value
                End If
            End If
            ' Returns even when no protection pattern matched.
            Return str
        End If


        'irrigation
        If control.Name.Contains("_Irrigation_") Then


            ' Irrigation handles only the water quantity; any other _Irrigation_ control returns
            ' "nothing".
            If control.Name.Contains("NumericUpDown_Irrigation_QuantiteEauApportee") Then


                If currentCultureSystem.itkList(year).irrigation_WaterQuantity.value <> -1 Then
                    str = currentCultureSystem.itkList(year).irrigation_WaterQuantity.value
                End If
            End If
            ' Returns after the single irrigation test.
            Return str
        End If

        'harvest
        If control.Name.Contains("_Recolte_") Then

            ' Harvests are tabbed like sowings; the TabControl holds no value and gets the default
            ' text.
            If control.Name.Contains("TabControl_Recolte_recoltes") Then
                Return str 'not handle
            End If

            If control.Name.Contains("ComboBox_Recolte_EspeceRecoltee") Then


                ' Each per-harvest field is read from harvest_Recolts at the tab index taken from
                ' the control's name.
                If currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_Culture.name <> "" Then
                    str = currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_Culture.name
                End If
            ElseIf control.Name.Contains("NumericUpDown_Recolte_EspeceSemeeFrequency") Then


                ' Frequency of the harvested species on this tab page.
                If currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_CultureFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_CultureFrequency.value
                End If
            ElseIf control.Name.Contains("ComboBox_Recolte_MaterielUtilise") Then
                ' Harvest equipment is shown by its workName.
                If currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_Material.workName <> "" Then
                    str = currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_Material.workName
                End If
            ElseIf control.Name.Contains("ComboBox_Recolte_ExportationPailles") Then


                ' Straw export is a yes/no answer guarded by isCompleted.
                If currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_exportStraw.value.isCompleted Then
                    str = getFrenchYesNoFromBoolean(currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_exportStraw.value.booleanValue)
                End If
            ElseIf control.Name.Contains("NumericUpDown_Recolte_ExportationPaillesFrequency") Then


                ' Frequency that accompanies the straw-export answer.
                If currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_exportStrawFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_exportStrawFrequency.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_Recolte_Rendement") Then


                ' Yield for this tab's harvest, -1 meaning unset.
                If currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_Productivity.value <> -1 Then
                    str = currentCultureSystem.itkList(year).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_Productivity.value
                End If
            End If
            ' Returns even when no harvest pattern matched.
            Return str
        End If

        ' Tested after _Recolte_, but the two markers cannot both match, because
        ' "_RecoltPluriAnnuelle_" does not contain "_Recolte_".
        If control.Name.Contains("_RecoltPluriAnnuelle_") Then

            ' As with the other tab controls, the multi-year TabControl itself is not handled.
            If control.Name.Contains("TabControl_RecoltPluriAnnuelle_Recoltes") Then
                Return str 'not handle
            End If

            ' The multi-year species name is read from harvestMultiAnnual_Recolts at the tab index
            ' taken from the name.
            If control.Name.Contains("ComboBox_RecoltPluriAnnuelle_EspeceRecoltee") Then


                If currentCultureSystem.itkList(year).harvestMultiAnnual_Recolts(getIndexTabControlFromControlName(control.Name)).harvestMultiAnnual_Culture.name <> "" Then
                    str = currentCultureSystem.itkList(year).harvestMultiAnnual_Recolts(getIndexTabControlFromControlName(control.Name)).harvestMultiAnnual_Culture.name
                End If
            ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency") Then


                ' Frequency of the species on this multi-year tab page.
                If currentCultureSystem.itkList(year).harvestMultiAnnual_Recolts(getIndexTabControlFromControlName(control.Name)).harvestMultiAnnual_CultureFrequency.value <> -1 Then
                    str = currentCultureSystem.itkList(year).harvestMultiAnnual_Recolts(getIndexTabControlFromControlName(control.Name)).harvestMultiAnnual_CultureFrequency.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_NombreFauches") Then
                ' Mowing, hay and silage counts are read from the yearly ITK entry, not from a tab
                ' entry, so every tab page shows the same numbers for them. Only species,
                ' frequency and yield vary by tab.
                If currentCultureSystem.itkList(year).harvestMultiAnnual_MowingNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).harvestMultiAnnual_MowingNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_NombreFoin") Then


                ' Hay count, shared across tab pages.
                If currentCultureSystem.itkList(year).harvestMultiAnnual_HayNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).harvestMultiAnnual_HayNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage") Then


                ' Silage count, shared across tab pages.
                If currentCultureSystem.itkList(year).harvestMultiAnnual_SilageNumber.value <> -1 Then
                    str = currentCultureSystem.itkList(year).harvestMultiAnnual_SilageNumber.value
                End If
            ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_Rendement") Then


                ' Multi-year yield is per tab, unlike the three counts above.
                If currentCultureSystem.itkList(year).harvestMultiAnnual_Recolts(getIndexTabControlFromControlName(control.Name)).harvestMultiAnnual_Productivity.value <> -1 Then
                    str = currentCultureSystem.itkList(year).harvestMultiAnnual_Recolts(getIndexTabControlFromControlName(control.Name)).harvestMultiAnnual_Productivity.value
                End If
            End If
            ' Returns even when no multi-year pattern matched.
            Return str
        End If

        'observations
        If control.Name.Contains("Observations") Then


            ' Observations exist at two levels. A control without a year suffix (year still 999)
            ' shows the system-wide text, and one with a suffix shows that year's text.
            If year = 999 Then
                If currentCultureSystem.observations <> "" Then
                    str = currentCultureSystem.observations
                End If
            Else
                ' Yearly observations; an empty string leaves "nothing".
                If currentCultureSystem.itkList(year).observations <> "" Then
                    str = currentCultureSystem.itkList(year).observations
                End If
            End If

            Return str
        End If
        ' Reached only when the name holds no section marker, such as a TextBox_NomItk control.
        ' That control's result, set near the top, is returned here.
        Return str

    End Function


#End Region

End Class
