' Copies edits from the per-year crop-management controls of the cultural-system form into
' currentCultureSystem.itkList, using the year encoded in each control's name. ItksValueChange
' first checks combo text against the combo's own items. It then picks a section by a marker in
' the control name, such as _IntercultureManagement_ or _fertilisation_, and picks the model
' property by the full field name. Some branches also enable or disable companion controls,
' recompute charges from IFT costs in the current user's alsarenParameters, or refill harvest
' combos. Whatever the branch, the handler then moves focus past combo boxes, colors the control
' from CompleteItksValue and marks the system as modified.
Imports CalculateurAlsaren.Data

Partial Public Class frm_culturalSystem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared handler for the itk controls. The sender is cast to Control, so only controls may
    ''' raise it. Model writes happen only while currentItkDisplayEnd is true. The focus move, the
    ''' coloring and the modification flag at the end run on every call, including calls raised
    ''' while the form is still being filled.
    ''' </summary>
    Private Sub ItksValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Every decision below reads control.Name, so behaviour depends on naming alone. A control
        ' whose name matches no pattern stores nothing, but it is still colored and still flags
        ' the system as modified.
        Dim control As Control = CType(sender, Control)
        ' When this flag is false the whole model-update block is skipped, so values set in code
        ' while the display is being built are not written back into currentCultureSystem.
        If currentItkDisplayEnd Then
            ' The year parsed from the name is the index into itkList for every branch below. The
            ' Observations branch treats 999 as the cultural-system level rather than a year, and
            ' in that case it writes to currentCultureSystem directly instead of indexing itkList.
            Dim yearNumero As Integer = getYearFromControlName(control.Name)
            'coloration du control (vert clair si contenu complet et pertinent, sinon rouge clair)
            Dim contentOK As Boolean = False
            ' This test is a case-sensitive substring match, so any name holding "ComboBox",
            ' including names prefixed with useless_, goes through the cast and the item-list
            ' check. The focus move at the end lowercases the name instead, so the two tests can
            ' disagree on casing.
            If control.Name.Contains("ComboBox") Then 'on teste si la valeur de la combobox est bien une entrée de la combobox
                Dim cc As ComboBox = CType(control, ComboBox)
                ' The tooltip is set to the full current text before validation, so text that is
                ' then rejected still shows in the tooltip.
                Me.ToolTiptiptool.SetToolTip(cc, control.Text)
                'si contenu OK (ie si valeur de la combo = valeur d'entrée d'une combobox)
                If cc.Items.Contains(control.Text) = True Then 'si la valeur de la combo est = a une valeur d'entrée des diverses combo => contenu OK
                    ' Items.Contains compares the text with each list entry by equality. Text
                    ' typed by hand that differs from every entry, even only in case, leaves
                    ' contentOK False, and nothing reaches the model for this event.
                    contentOK = True
                End If
            Else
                ' Text boxes, numeric up-downs and check boxes get no validation here; their text
                ' or state is taken as it stands.
                contentOK = True
            End If
            ' A rejected combo only skips the model write. Coloring below is decided separately by
            ' CompleteItksValue, not by contentOK.
            If contentOK Then
                ' This first If chain is separate from the section chain that follows, so the name
                ' is still tested against every section marker afterwards. The
                ' useless_ComboBoxCulture case does nothing here except keep that name out of the
                ' TextBox_NomItk test.
                If control.Name.Contains("useless_ComboBoxCulture") Then
                    'do nothing!!!
                ElseIf control.Name.Contains("TextBox_NomItk") Then
                    ' The itk name is stored from the raw text, so clearing the box stores an
                    ' empty name.
                    currentCultureSystem.itkList(yearNumero).itkName.value = control.Text
                End If
                'si le controle est un element de l'interface d'un itk d'un syst de culture : gestion d'intercultures
                If control.Name.Contains("_IntercultureManagement_") Then
                    ' In each section the ElseIf chain stops at the first matching field name. A
                    ' name inside the section that matches no field is silently ignored.
                    If control.Name.Contains("ComboBox_IntercultureManagement_BroyagePostMoisson") Then
                        ' getBooleanValue turns the yes/no combo text into the stored flag.
                        ' isCompleted is set whatever the answer, so the model records that the
                        ' question was answered.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_PostHarvest_GrindingStraw.value.booleanValue = getBooleanValue(control.Text)
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_PostHarvest_GrindingStraw.value.isCompleted = True
                        'cache ou non le numeric up down associé
                        Dim nud As Control = getControl("NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency", yearNumero)
                        ' The grinding-frequency box only applies when grinding is chosen, so it
                        ' is enabled on True and disabled otherwise. Disabling it does not clear
                        ' the stored frequency.
                        If currentCultureSystem.itkList(yearNumero).intermediateCulture_PostHarvest_GrindingStraw.value.booleanValue = True Then
                            nud.Enabled = True
                        Else
                            nud.Enabled = False
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency") Then
                        ' The frequency is written from the box's Text string as it stands. The
                        ' box is found by the same year as the combo that enables it.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_PostHarvest_GrindingStrawFrequency.value = control.Text
                    ElseIf control.Name.Contains("ComboBox_IntercultureManagement_EspeceSemee") Then
                        ' The species text is looked up in the current user's alsarenParameters.
                        ' The returned parameter object replaces the itk's intermediate-culture
                        ' parameters as a whole, and the bare-soil test below reads that object.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_Implant_Parameters = main.users.getCurrentUser.alsarenParameters.getIntermediateCultureParameters(control.Text)
                        'cache ou non le control (et ces deux control associés) materiel utilise et mode de destruction si la culture est SN (ie on cache faut pas le détruire + sis SN alors materiel utilise = sans objet)
                        Dim cbMaterielUtilise As Control = getControl("ComboBox_IntercultureManagement_MaterielUtilise", yearNumero)
                        Dim tbModeDestruction As Control = getControl("TextBox_IntercultureManagement_ModeDestructionInterculture", yearNumero)
                        ' Typing this variable as NumericUpDown lets its Value be forced below.
                        ' This relies on that name resolving to a NumericUpDown for the year.
                        Dim nuCultureFreq As NumericUpDown = getControl("NumericUpDown_IntercultureManagement_EspeceSemeeFrequency", yearNumero)
                        ' Only the stored parameter name is lowercased, so any casing of "sol nu"
                        ' matches. The test reads the object just assigned above rather than the
                        ' combo text.
                        If currentCultureSystem.itkList(yearNumero).intermediateCulture_Implant_Parameters.name.ToLower = "sol nu" Then 'cas spécial : si culture = sol nu verif donnée cohérente
                            'cache materiel utilise + destruction
                            cbMaterielUtilise.Enabled = False
                            ' Bare soil has no implantation material and no destruction, so those
                            ' controls are locked to keep the user from entering contradicting
                            ' data.
                            tbModeDestruction.Enabled = False
                            nuCultureFreq.Enabled = False
                            ' The locked fields are filled with the "sans objet" placeholder, so
                            ' they still hold text rather than whatever was there before.
                            cbMaterielUtilise.Text = "sans objet"
                            tbModeDestruction.Text = "sans objet"
                            ' For bare soil the sown-species frequency is forced to 100 and locked
                            ' with the other two controls.
                            nuCultureFreq.Value = 100
                        Else
                            ' Any other species unlocks the three controls but does not restore
                            ' their earlier text or value. The "sans objet" placeholders and the
                            ' value 100 stay until the user changes them.
                            cbMaterielUtilise.Enabled = True
                            tbModeDestruction.Enabled = True
                            nuCultureFreq.Enabled = True
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_EspeceSemeeFrequency") Then
                        ' The sown-species frequency is stored from the box text.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_Implant_ParametersFrequency.value = control.Text
                    ElseIf control.Name.Contains("ComboBox_IntercultureManagement_MaterielUtilise") Then
                        ' The material text is resolved to a work-parameters object from the
                        ' user's alsarenParameters, and that object replaces the itk's
                        ' implantation material.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_Implant_Material = main.users.getCurrentUser.alsarenParameters.getMaterialWorkParameters(control.Text)
                    ElseIf control.Name.Contains("useless_ComboBox_IntercultureManagement_ModeDestructionInterculture") Then
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_Implant_Destruction.value = control.Text
                    ElseIf control.Name.Contains("TextBox_IntercultureManagement_ModeDestructionInterculture") Then
                        ' The useless_ combo above and this text box both write the same
                        ' destruction field, so the last control to raise the event wins.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_Implant_Destruction.value = control.Text

                    ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_DesherbageChimiqueIft") Then
                        'cas spécial : si charges calculées ou null(-1) :
                        If currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value = -1 Or currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value = main.users.getCurrentUser().alsarenParameters.getIntermediateCultureIftCost("IFT herbicide").cost.value * currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.getMaxValueAndZero() Then
                            'on actuallise les charges pour affichage dans num up down
                            currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value = main.users.getCurrentUser().alsarenParameters.getIntermediateCultureIftCost("IFT herbicide").cost.value * CDbl(control.Text)
                            'on met a jour l'affichage
                            getControl("NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges", yearNumero).value = currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value
                        End If
                        ' The IFT is stored only after the charge check above, because that check
                        ' compares the current charges with herbicide IFT cost times the old IFT
                        ' to tell whether the charges are still auto-computed or unset (-1).
                        ' Example: cost 30 and old value 2 give 60. If the charges are 60, they
                        ' become 30 × the new IFT, say 3 → 90, and are pushed into the charges
                        ' box. A hand-typed 75 is kept. Storing the IFT first would break the
                        ' comparison.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.value = control.Text 'on remplace le IFT associé à la culture stocké par la valeur dans le controle
                        ' DisplayItkPbToUser is called after the store with the control and a
                        ' number specific to this field, so it runs with the new IFT already in
                        ' the model.
                        DisplayItkPbToUser(control, 3)
                        ' The refresh runs after both the charges and the IFT are updated, so
                        ' anything it reads from the model sees the two values together.
                        ActualizeControlsContent()
                    ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages") Then
                        ' The weeding passage count is stored and then passed with the control to
                        ' DisplayItkPbToUser.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_PassageNumber.value = control.Text
                        DisplayItkPbToUser(control, 3)
                    ElseIf control.Name.Contains("CheckBox_IntercultureManagement_DesherbageChimiqueCharges") Then
                        Dim cbTemp As CheckBox = CType(control, CheckBox)
                        Dim nudControls As NumericUpDown = getControl("NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges", yearNumero)
                        ' Checked means the user sets the charges by hand, so the charges box is
                        ' enabled. Unchecked disables it and puts back the computed charges.
                        If cbTemp.Checked = True Then
                            nudControls.Enabled = True
                        Else
                            nudControls.Enabled = False
                            ' Unlike the IFT branch, this recomputation has no -1 test. The
                            ' charges become the herbicide IFT cost times getMaxValueAndZero of
                            ' the stored IFT. Example: cost 30 and a result of 2.5 give charges of
                            ' 75, and the refresh then shows them.
                            currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value = main.users.getCurrentUser().alsarenParameters.getIntermediateCultureIftCost("IFT herbicide").cost.value * currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_IFT.getMaxValueAndZero()
                            ActualizeControlsContent()
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges") Then
                        ' Hand-typed charges are stored as they are. After that, the IFT branch
                        ' keeps them unless they happen to equal cost times IFT.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_ChimicalWeeding_Charges.value = control.Text
                    ElseIf control.Name.Contains("ComboBox_IntercultureManagement_TravauxSolLabour") Then
                        ' Tillage uses the same yes/no pattern as straw grinding: the flag and
                        ' isCompleted are stored, and then the frequency box follows the answer.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_Tillage.value.booleanValue = getBooleanValue(control.Text)
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_Tillage.value.isCompleted = True
                        Dim nud As Control = getControl("NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency", yearNumero)
                        If currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_Tillage.value.booleanValue = True Then
                            nud.Enabled = True
                        Else
                            nud.Enabled = False
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency") Then
                        ' The tillage frequency is stored as text, whether or not tillage is
                        ' currently chosen.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_TillageFrequency.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels") Then
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_SuperficialWorkPassageNumber.value = control.Text
                        ' The surface-work passage count is stored and reported through
                        ' DisplayItkPbToUser with its own field number.
                        DisplayItkPbToUser(control, 10)
                    ElseIf control.Name.Contains("ComboBox_IntercultureManagement_TravauxSolDecompactage") Then
                        ' Unpacking uses the same yes/no pattern; its frequency box is enabled
                        ' only when the answer is True.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_Unpacking.value.booleanValue = getBooleanValue(control.Text)
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_Unpacking.value.isCompleted = True
                        Dim nud As Control = getControl("NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency", yearNumero)
                        If currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_Unpacking.value.booleanValue = True Then
                            nud.Enabled = True
                        Else
                            nud.Enabled = False
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency") Then
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_UnpackingFrequency.value = control.Text
                    ElseIf control.Name.Contains("ComboBox_IntercultureManagement_TravauxSolRouleau") Then
                        ' Rolling uses the same yes/no pattern, with its own frequency box.
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_Rolling.value.booleanValue = getBooleanValue(control.Text)
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_Rolling.value.isCompleted = True
                        Dim nud As Control = getControl("NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency", yearNumero)
                        If currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_Rolling.value.booleanValue = True Then
                            nud.Enabled = True
                        Else
                            nud.Enabled = False
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency") Then
                        currentCultureSystem.itkList(yearNumero).intermediateCulture_SemisPreparation_SoilWork_RollingFrequency.value = control.Text
                    End If
                    'si le controle est un element de l'interface d'un itk d'un syst de culture : culture semise
                ElseIf control.Name.Contains("_SemisCulturePrincipale_") Then
                    ' Sowing fields are stored per sowing tab. getIndexTabControlFromControlName
                    ' gives the index into principalCultureSemis_itksSemisParameters, so each name
                    ' must carry a tab index that is valid for that list.
                    If control.Name.Contains("useless_ComboBox_SemisCulturePrincipale_DateSemis") Then
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_Date.value = control.Text
                    ElseIf control.Name.Contains("TextBox_SemisCulturePrincipale_DateSemis") Then
                        ' The sowing date is stored as raw text. This text box and the useless_
                        ' combo above write the same field.
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_Date.value = control.Text
                    ElseIf control.Name.Contains("ComboBox_SemisCulturePrincipale_EspeceSemee") Then
                        ' The sown species is resolved to a CultureParameters object for this tab.
                        ' That replacement drives the refresh of the harvest combos and of the
                        ' density label below.
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).cultureParameters = main.users.getCurrentUser.alsarenParameters.getCultureParameters(control.Text)
                        'actualize la liste des cultures proposées dans la combo des recoltes principales si on change de types de cultures
                        Dim currentItkSemisCulturesList As New List(Of CultureParameters)
                        For Each temp As ItkSemisParameters In currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters
                            If Not temp.cultureParameters.name = "" Then
                                currentItkSemisCulturesList.Add(temp.cultureParameters)
                            End If
                        Next
                        'on change la liste de variètés dans la combobox de recolte secondaire et recolte pluri annuelle (ie pas cultures associees !!)
                        Dim comboControlsSecRec As List(Of Control) = getControls("ComboBox_RecoltPluriAnnuelle_EspeceRecoltee", yearNumero)
                        Dim comboControlsRec As List(Of Control) = getControls("ComboBox_Recolte_EspeceRecoltee", yearNumero)
                        ' PopulatesComboboxCulturesWithCultures is called with False for the
                        ' multi-annual harvest combos and with True for the regular harvest
                        ' combos.
                        For Each toto As ComboBox In comboControlsSecRec
                            PopulatesComboboxCulturesWithCultures(toto, yearNumero, False)
                        Next
                        For Each toto As ComboBox In comboControlsRec
                            PopulatesComboboxCulturesWithCultures(toto, yearNumero, True)
                        Next
                        'on change le numero d'affichage "plantes par m2"/" graines par m2" selon le type de culture
                        Dim tempLabelSemisDensiteUnit As Label = getControl("Label_SemisCulturePrincipale_DensiteSemisSpe", yearNumero)
                        ' The density-unit label is found by year only, but its text comes from
                        ' the culture of the tab that raised the event, so the last edited tab
                        ' sets the label.
                        tempLabelSemisDensiteUnit.Text = currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).cultureParameters.semisDensityUnit
                    ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency") Then
                        ' The sown-species frequency is stored on the tab's own sowing entry.
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_CultureFrequency.value = control.Text
                    ElseIf control.Name.Contains("ComboBox_SemisCulturePrincipale_MaterielUtilise") Then
                        ' The sowing material text is resolved through alsarenParameters into a
                        ' work-parameters object for this tab.
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_Material = main.users.getCurrentUser.alsarenParameters.getMaterialWorkParameters(control.Text)
                    ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees") Then
                        ' The number of varieties sown is stored per tab and then passed to
                        ' DisplayItkPbToUser.
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_NumberDifferentSpeciesSown.value = control.Text
                        DisplayItkPbToUser(control, 10)
                    ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_DensiteSemis") Then
                        ' The sowing density is stored per tab. Its unit is shown by the label set
                        ' when the species changes.
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_SemisDensity.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_EcartementRangs") Then
                        ' The row spacing is stored per tab from the box text.
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_RowsSpacing.value = control.Text
                    ElseIf control.Name.Contains("ComboBox_SemisCulturePrincipale_TraitementSemences") Then
                        ' Seed treatment uses the yes/no pattern, with the tab index worked out
                        ' again from the name at each access.
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_seedsTreatment.value.booleanValue = getBooleanValue(control.Text)
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_seedsTreatment.value.isCompleted = True
                        ' The treatment-frequency box is looked up by year only, not by tab, so
                        ' every tab's treatment combo drives the same box.
                        Dim nud As Control = getControl("NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency", yearNumero)
                        If currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_seedsTreatment.value.booleanValue = True Then
                            nud.Enabled = True
                        Else
                            nud.Enabled = False
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency") Then
                        ' The treatment frequency is stored on the tab's own sowing entry.
                        currentCultureSystem.itkList(yearNumero).principalCultureSemis_itksSemisParameters(getIndexTabControlFromControlName(control.Name)).principalCultureSemis_seedsTreatmentFrequency.value = control.Text
                    End If
                ElseIf control.Name.Contains("_fertilisation_") Then
                    If control.Name.Contains("NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee") Then
                        ' The mineral nitrogen is stored before DisplayItkPbToUser runs with its
                        ' own field number.
                        currentCultureSystem.itkList(yearNumero).fertilizerMineral_QuantityNitrogenImput.value = control.Text
                        DisplayItkPbToUser(control, 300)
                    ElseIf control.Name.Contains("CheckBox_fertilisation_MineraleQuantitePhosphoreApportee") Then
                        Dim cbTemp As CheckBox = CType(control, CheckBox)
                        Dim nudControls As NumericUpDown = getControl("NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee", yearNumero)
                        ' Checked lets the user enter phosphorus by hand; unchecked locks the box
                        ' and hands the quantity back to the itk's default.
                        If cbTemp.Checked = True Then
                            nudControls.Enabled = True
                        Else
                            nudControls.Enabled = False
                            'on met l'autorefresh... si alors null on reactualised la ZI
                            Dim actualize As Boolean = currentCultureSystem.itkList(yearNumero).InitializeDefaultPhosphateQuantity
                            If actualize = True Then
                                ActualizeControlsContent()
                            End If
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee") Then
                        ' A hand-entered phosphorus quantity is stored as it stands.
                        currentCultureSystem.itkList(yearNumero).fertilizerMineral_QuantityPhosphoreImput.value = control.Text

                    ElseIf control.Name.Contains("CheckBox_fertilisation_MineraleQuantitePotasseApportee") Then
                        Dim cbTemp As CheckBox = CType(control, CheckBox)
                        Dim nudControls As NumericUpDown = getControl("NumericUpDown_fertilisation_MineraleQuantitePotasseApportee", yearNumero)
                        If cbTemp.Checked = True Then
                            nudControls.Enabled = True
                        Else
                            ' Unchecking potash follows the phosphorus pattern: the box is locked
                            ' and the default is applied through the itk.
                            nudControls.Enabled = False
                            'on met l'autorefresh... si alors null on reactualised la ZI
                            Dim actualize As Boolean = currentCultureSystem.itkList(yearNumero).InitializeDefaultPotasseQuantity
                            If actualize = True Then
                                ActualizeControlsContent()
                            End If
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_fertilisation_MineraleQuantitePotasseApportee") Then
                        ' A hand-entered potash quantity is stored as it stands.
                        currentCultureSystem.itkList(yearNumero).fertilizerMineral_QuantityPotasseImput.value = control.Text
                    ElseIf control.Name.Contains("CheckBox_fertilisation_MineraleCoutFertilisation") Then
                        Dim cbTemp As CheckBox = CType(control, CheckBox)
                        Dim nudControls As NumericUpDown = getControl("NumericUpDown_fertilisation_MineraleCoutFertilisation", yearNumero)
                        If cbTemp.Checked = True Then
                            nudControls.Enabled = True
                        Else
                            ' Unchecking the cost locks the cost box and recomputes the
                            ' phospho-potassic cost.
                            nudControls.Enabled = False
                            'on met l'autorefresh... si alors null on reactualised la ZI
                            Dim actualize As Boolean = currentCultureSystem.itkList(yearNumero).InitializeDefaultfertilisationPhosphoPotassiqueCost(currentCultureSystem)
                            If actualize = True Then
                                ActualizeControlsContent()
                            End If
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_fertilisation_MineraleNombreApports") Then
                        ' The number of mineral inputs is stored from the box text.
                        currentCultureSystem.itkList(yearNumero).fertilizerMineral_ImputNumber.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_fertilisation_MineraleCoutFertilisation") Then
                        ' A hand-entered mineral fertilisation cost is stored as it stands.
                        currentCultureSystem.itkList(yearNumero).fertilizerMineral_FertilisationCost.value = control.Text

                    ElseIf control.Name.Contains("NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee") Then
                        ' The organic nitrogen is stored first because the loop below reads it to
                        ' decide whether the other organic controls can be used.
                        currentCultureSystem.itkList(yearNumero).fertilizerOrganical_QuantityNitrogenImput.value = control.Text
                        DisplayItkPbToUser(control, 500)
                        'on bloque ou dbloque les autres controls fertilisation organique si la quantite apportée à null ou nono
                        For Each toto As NumericUpDown In getControls("NumericUpDown_fertilisation_Organique", yearNumero)
                            ' The nitrogen box is skipped by exact name, so the loop only acts on
                            ' its companion controls.
                            If Not toto.Name = "NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee" Then
                                ' A quantity of zero means no organic input. The manure count, the
                                ' slurry count and the cost are reset to 0 in the model and their
                                ' controls are disabled. Any other quantity re-enables them
                                ' without restoring the old values, so entering 0 and then 40
                                ' leaves both counts at 0 until they are edited.
                                If currentCultureSystem.itkList(yearNumero).fertilizerOrganical_QuantityNitrogenImput.value = 0 Then
                                    If toto.Name.Contains("NumericUpDown_fertilisation_OrganiqueNombreApportFumier") Then
                                        currentCultureSystem.itkList(yearNumero).fertilizerOrganical_ImputNumberFumier.value = 0
                                    ElseIf toto.Name.Contains("NumericUpDown_fertilisation_OrganiqueNombreApportLisier") Then
                                        currentCultureSystem.itkList(yearNumero).fertilizerOrganical_ImputNumberLisier.value = 0
                                    ElseIf toto.Name.Contains("NumericUpDown_fertilisation_OrganiqueCoutFertilisation") Then
                                        currentCultureSystem.itkList(yearNumero).fertilizerOrganical_FerlitizerCost.value = 0
                                    End If
                                    toto.Enabled = False
                                Else
                                    toto.Enabled = True
                                End If
                            End If
                        Next
                        ' The nitrogen control itself is forced to enabled, whatever the loop did.
                        control.Enabled = True
                        ' The refresh shows the values the loop may have set to zero.
                        ActualizeControlsContent()
                    ElseIf control.Name.Contains("NumericUpDown_fertilisation_OrganiqueNombreApportFumier") Then
                        ' The number of manure inputs is stored from the box text.
                        currentCultureSystem.itkList(yearNumero).fertilizerOrganical_ImputNumberFumier.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_fertilisation_OrganiqueNombreApportLisier") Then
                        ' The number of slurry inputs is stored from the box text.
                        currentCultureSystem.itkList(yearNumero).fertilizerOrganical_ImputNumberLisier.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_fertilisation_OrganiqueCoutFertilisation") Then
                        ' The organic fertilisation cost is stored from the box text.
                        currentCultureSystem.itkList(yearNumero).fertilizerOrganical_FerlitizerCost.value = control.Text
                    End If
                ElseIf control.Name.Contains("_ProtectionCulture_") Then
                    ' Herbicide charges are recomputed only when the first sown culture has a name
                    ' and a defined herbicide IFT cost (not -1). With no culture chosen, only the
                    ' IFT is stored.
                    If control.Name.Contains("NumericUpDown_ProtectionCulture_HerbicidesIft") Then
                        'test si culture définie et si cout ift défini (donc utilisable pour calculs)
                        If Not currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().name = "" AndAlso currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostHerbicide.value <> -1 Then
                            'cas spécial : si charges calculées ou null(-1) :
                            If currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_Charges.value = -1 Or currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostHerbicide.value * currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_IFT.value Then
                                'on actuallise les charges pour affichage dans num up down
                                currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostHerbicide.value * CDbl(control.Text)
                                'on met a jour l'affichage
                                getControl("NumericUpDown_ProtectionCulture_HerbicidesCharges", yearNumero).value = currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_Charges.value
                            End If
                        End If
                        ' As with inter-culture weeding, the IFT is written after the charge
                        ' check, which needs the old IFT. Example: cost 40, old IFT 1.5 and
                        ' charges of 60 give 40 × 2 = 80 for a new IFT of 2; charges of 70 typed
                        ' by hand stay. Here the product uses the IFT value itself, not
                        ' getMaxValueAndZero.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_IFT.value = control.Text 'on remplace le IFT associé à la culture stocké par la valeur dans le controle
                        ' The new herbicide IFT is in the model by the time DisplayItkPbToUser is
                        ' called.
                        DisplayItkPbToUser(control, 10)
                        ' The refresh runs after the IFT store so the display matches the updated
                        ' charges.
                        ActualizeControlsContent()
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_HerbicidesNombrePassages") Then
                        ' The herbicide passage count is stored without any recomputation.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_PassageNumber.value = control.Text
                    ElseIf control.Name.Contains("CheckBox_ProtectionCulture_HerbicidesCharges") Then
                        Dim cbTemp As CheckBox = CType(control, CheckBox)
                        Dim nudControls As NumericUpDown = getControl("NumericUpDown_ProtectionCulture_HerbicidesCharges", yearNumero)
                        If cbTemp.Checked = True Then
                            nudControls.Enabled = True
                        Else
                            ' Unchecking disables manual charges. The computed cost times IFT
                            ' comes back only when a culture with a defined herbicide cost exists;
                            ' otherwise the previous charges stay and no refresh occurs.
                            nudControls.Enabled = False
                            'on calcul la propriete alsaren a partir du cout alsaren associe a la culture
                            If Not currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().name = "" AndAlso currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostHerbicide.value <> -1 Then
                                currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostHerbicide.value * currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_IFT.value
                                ActualizeControlsContent()
                            End If
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_HerbicidesCharges") Then
                        ' Hand-typed herbicide charges are stored as they are.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Herbicides_Charges.value = control.Text

                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_InsecticidesIft") Then
                        'test si culture définie et si cout ift défini (donc utilisable pour calculs)
                        If Not currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().name = "" AndAlso currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostInsecticides.value <> -1 Then
                            'cas spécial : si charges calculées ou null(-1) :
                            If currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_Charges.value = -1 Or currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostInsecticides.value * currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_IFT.value Then
                                'on actuallise les charges pour affichage dans num up down
                                currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostInsecticides.value * CDbl(control.Text)
                                'on met a jour l'affichage
                                getControl("NumericUpDown_ProtectionCulture_InsecticidesCharges", yearNumero).value = currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_Charges.value
                            End If
                        End If
                        ' Insecticides repeat the herbicide logic with iftCostInsecticides. The
                        ' IFT store must stay after the charge check, because that check compares
                        ' the charges with the cost times the old IFT.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_IFT.value = control.Text 'on remplace le IFT associé à la culture stocké par la valeur dans le controle
                        ' The insecticide IFT is stored before DisplayItkPbToUser runs with its
                        ' own field number.
                        DisplayItkPbToUser(control, 10)
                        ActualizeControlsContent()
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_InsecticidesNombrePassages") Then
                        ' The insecticide passage count is stored without any recomputation.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_PassageNumber.value = control.Text
                    ElseIf control.Name.Contains("CheckBox_ProtectionCulture_InsecticidesCharges") Then
                        Dim cbTemp As CheckBox = CType(control, CheckBox)
                        Dim nudControls As NumericUpDown = getControl("NumericUpDown_ProtectionCulture_InsecticidesCharges", yearNumero)
                        If cbTemp.Checked = True Then
                            nudControls.Enabled = True
                        Else
                            ' Unchecking restores cost times IFT only when the first culture has a
                            ' name and an insecticide cost other than -1.
                            nudControls.Enabled = False
                            'on calcul la propriete alsaren a partir du cout alsaren associe a la culture
                            If Not currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().name = "" AndAlso currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostInsecticides.value <> -1 Then
                                currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostInsecticides.value * currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_IFT.value
                                ActualizeControlsContent()
                            End If
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_InsecticidesCharges") Then
                        ' Hand-typed insecticide charges are stored as they are.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Insecticides_Charges.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_fongicidesIft") Then
                        'test si culture définie et si cout ift défini (donc utilisable pour calculs)
                        If Not currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().name = "" AndAlso currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostFongicides.value <> -1 Then
                            'cas spécial : si charges calculées ou null(-1) :
                            If currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_Charges.value = -1 Or currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostFongicides.value * currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_IFT.value Then
                                'on actuallise les charges pour affichage dans num up down
                                currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostFongicides.value * CDbl(control.Text)
                                'on met a jour l'affichage
                                getControl("NumericUpDown_ProtectionCulture_fongicidesCharges", yearNumero).value = currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_Charges.value
                            End If
                        End If
                        ' Fungicides repeat the same logic with iftCostFongicides; their control
                        ' names use the lowercase "fongicides" spelling. The charge check must
                        ' still run before this store.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_IFT.value = control.Text 'on remplace le IFT associé à la culture stocké par la valeur dans le controle
                        DisplayItkPbToUser(control, 20)
                        ActualizeControlsContent()
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_fongicidesNombrePassages") Then
                        ' The fungicide passage count is stored without any recomputation.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_PassageNumber.value = control.Text
                    ElseIf control.Name.Contains("CheckBox_ProtectionCulture_fongicidesCharges") Then
                        Dim cbTemp As CheckBox = CType(control, CheckBox)
                        Dim nudControls As NumericUpDown = getControl("NumericUpDown_ProtectionCulture_fongicidesCharges", yearNumero)
                        If cbTemp.Checked = True Then
                            nudControls.Enabled = True
                        Else
                            ' Unchecking restores cost times IFT only when the first culture has a
                            ' name and a fungicide cost other than -1.
                            nudControls.Enabled = False
                            'on calcul la propriete alsaren a partir du cout alsaren associe a la culture
                            If Not currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().name = "" AndAlso currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostFongicides.value <> -1 Then
                                currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostFongicides.value * currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_IFT.value
                                ActualizeControlsContent()
                            End If
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_fongicidesCharges") Then
                        ' Hand-typed fungicide charges are stored as they are.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Fungicides_Charges.value = control.Text

                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_AutresIft") Then
                        'test si culture définie et si cout ift défini (donc utilisable pour calculs)
                        If Not currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().name = "" AndAlso currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostOthers.value <> -1 Then
                            'cas spécial : si charges calculées ou null(-1) :
                            If currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_Charges.value = -1 Or currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostOthers.value * currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_IFT.value Then
                                'on actuallise les charges pour affichage dans num up down
                                currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostOthers.value * CDbl(control.Text)
                                'on met a jour l'affichage
                                getControl("NumericUpDown_ProtectionCulture_AutresCharges", yearNumero).value = currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_Charges.value
                            End If
                        End If
                        ' "Other" products repeat the same logic with iftCostOthers, and the IFT
                        ' is stored after the charge check.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_IFT.value = control.Text 'on remplace le IFT associé à la culture stocké par la valeur dans le controle
                        DisplayItkPbToUser(control, 10)
                        ActualizeControlsContent()
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_AutresNombrePassages") Then
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_PassageNumber.value = control.Text
                    ElseIf control.Name.Contains("CheckBox_ProtectionCulture_AutresCharges") Then
                        Dim cbTemp As CheckBox = CType(control, CheckBox)
                        Dim nudControls As NumericUpDown = getControl("NumericUpDown_ProtectionCulture_AutresCharges", yearNumero)
                        If cbTemp.Checked = True Then
                            nudControls.Enabled = True
                        Else
                            ' Unchecking restores cost times IFT only when the first culture has a
                            ' name and an iftCostOthers other than -1.
                            nudControls.Enabled = False
                            'on calcul la propriete alsaren a partir du cout alsaren associe a la culture
                            If Not currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().name = "" AndAlso currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostOthers.value <> -1 Then
                                currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_Charges.value = currentCultureSystem.itkList(yearNumero).GetFirstCultureSemisParameter().iftCostOthers.value * currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_IFT.value
                                ActualizeControlsContent()
                            End If
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_AutresCharges") Then
                        ' Hand-typed charges for other products are stored as they are.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionChimical_Others_Charges.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_MecaniqueBineuse") Then
                        ' Each mechanical weeding tool has only a passage count, with no frequency
                        ' and no charges.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionMecanical_Bineuse_PassageNumber.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille") Then
                        currentCultureSystem.itkList(yearNumero).cultureProtectionMecanical_HerseEtrille_PassageNumber.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_MecaniqueHoueRotative") Then
                        currentCultureSystem.itkList(yearNumero).cultureProtectionMecanical_HoueRotative_PassageNumber.value = control.Text
                    ElseIf control.Name.Contains("ComboBox_ProtectionCulture_BiologiqueMoyenLutte") Then
                        ' The biological method text is stored before the test. The frequency box
                        ' is disabled only for the exact text "Aucun"; any other text, including
                        ' another casing, enables it.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionBiologicial.value = control.Text
                        'cache ou non le numeric up down associé
                        Dim nud As Control = getControl("NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency", yearNumero)
                        If currentCultureSystem.itkList(yearNumero).cultureProtectionBiologicial.value = "Aucun" Then
                            nud.Enabled = False
                        Else
                            nud.Enabled = True
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency") Then
                        ' The biological frequency is stored even while its box is disabled.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionBiologicialFrequency.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_ProtectionCulture_BiologiqueCharges") Then
                        ' The biological charges are stored as typed and are never recomputed
                        ' here.
                        currentCultureSystem.itkList(yearNumero).cultureProtectionBiological_Charges.value = control.Text

                    End If
                ElseIf control.Name.Contains("_Irrigation_") Then
                    If control.Name.Contains("NumericUpDown_Irrigation_QuantiteEauApportee") Then
                        ' Irrigation has a single field: the water quantity is stored and then
                        ' reported with its own field number.
                        currentCultureSystem.itkList(yearNumero).irrigation_WaterQuantity.value = control.Text
                        DisplayItkPbToUser(control, 5000)
                    End If
                ElseIf control.Name.Contains("_Recolte_") Then
                    ' Harvest fields are stored per harvest tab through
                    ' getIndexTabControlFromControlName, like the sowing fields.
                    If control.Name.Contains("ComboBox_Recolte_EspeceRecoltee") Then
                        'on change le nom de la culture
                        currentCultureSystem.itkList(yearNumero).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_Culture = main.users.getCurrentUser.alsarenParameters.getCultureParameters(control.Text)
                    ElseIf control.Name.Contains("NumericUpDown_Recolte_EspeceSemeeFrequency") Then
                        ' The harvested culture's frequency is stored on the tab's own harvest
                        ' entry.
                        currentCultureSystem.itkList(yearNumero).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_CultureFrequency.value = control.Text
                    ElseIf control.Name.Contains("ComboBox_Recolte_MaterielUtilise") Then
                        ' The harvest material text is resolved through alsarenParameters for this
                        ' tab.
                        currentCultureSystem.itkList(yearNumero).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_Material = main.users.getCurrentUser.alsarenParameters.getMaterialWorkParameters(control.Text)
                    ElseIf control.Name.Contains("ComboBox_Recolte_ExportationPailles") Then
                        ' Straw export uses the yes/no pattern. The frequency box is looked up by
                        ' year only, so all harvest tabs share it.
                        currentCultureSystem.itkList(yearNumero).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_exportStraw.value.booleanValue = getBooleanValue(control.Text)
                        currentCultureSystem.itkList(yearNumero).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_exportStraw.value.isCompleted = True
                        'cache ou non le numeric up down associé
                        Dim nud As Control = getControl("NumericUpDown_Recolte_ExportationPaillesFrequency", yearNumero)
                        If currentCultureSystem.itkList(yearNumero).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_exportStraw.value.booleanValue = True Then
                            nud.Enabled = True
                        Else
                            nud.Enabled = False
                        End If
                    ElseIf control.Name.Contains("NumericUpDown_Recolte_ExportationPaillesFrequency") Then
                        ' The straw export frequency is stored on the tab's own harvest entry.
                        currentCultureSystem.itkList(yearNumero).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_exportStrawFrequency.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_Recolte_Rendement") Then
                        ' The yield is stored per tab and then passed to DisplayItkPbToUser.
                        currentCultureSystem.itkList(yearNumero).harvest_Recolts(getIndexTabControlFromControlName(control.Name)).harvest_Productivity.value = control.Text
                        DisplayItkPbToUser(control, 100)
                    End If
                ElseIf control.Name.Contains("_RecoltPluriAnnuelle_") Then
                    ' In the multi-annual section, the culture, frequency and yield are stored per
                    ' tab, while the mowing, hay and silage counts are stored once on the itk.
                    If control.Name.Contains("ComboBox_RecoltPluriAnnuelle_EspeceRecoltee") Then
                        'on change le nom de la culture
                        currentCultureSystem.itkList(yearNumero).harvestMultiAnnual_Recolts(getIndexTabControlFromControlName(control.Name)).harvestMultiAnnual_Culture = main.users.getCurrentUser.alsarenParameters.getCultureParameters(control.Text)
                    ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency") Then
                        currentCultureSystem.itkList(yearNumero).harvestMultiAnnual_Recolts(getIndexTabControlFromControlName(control.Name)).harvestMultiAnnual_CultureFrequency.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_NombreFauches") Then
                        currentCultureSystem.itkList(yearNumero).harvestMultiAnnual_MowingNumber.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_NombreFoin") Then
                        currentCultureSystem.itkList(yearNumero).harvestMultiAnnual_HayNumber.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage") Then
                        currentCultureSystem.itkList(yearNumero).harvestMultiAnnual_SilageNumber.value = control.Text
                    ElseIf control.Name.Contains("NumericUpDown_RecoltPluriAnnuelle_Rendement") Then
                        currentCultureSystem.itkList(yearNumero).harvestMultiAnnual_Recolts(getIndexTabControlFromControlName(control.Name)).harvestMultiAnnual_Productivity.value = control.Text
                    End If
                ElseIf control.Name.Contains("Observations") Then
                    ' 999 is the year value for the system-level observations box, so its text
                    ' goes to currentCultureSystem.observations. Any other year writes that itk's
                    ' own observations.
                    If yearNumero = 999 Then
                        'Si le control est la textbox Observation du systeme de culture
                        If control.Name.Contains("") Then
                            currentCultureSystem.observations = control.Text
                        End If
                    Else
                        'si le controle est la textbox observation de l'itk
                        If control.Name.Contains("") Then
                            currentCultureSystem.itkList(yearNumero).observations = control.Text
                        End If
                    End If
                End If
            End If
        End If
        ' This runs whether or not the model was updated. A tab-stop combo hands focus to the next
        ' tab-stop control, searching forward, into nested containers and wrapping at the end, so
        ' picking a value moves the user on.
        If control.TabStop AndAlso control.Name.ToLower.Contains("combobox") Then
            Me.SelectNextControl(control, True, True, True, True)
        End If
        ' The color comes from CompleteItksValue, which marks an incomplete value with the literal
        ' string "nothing" rather than Nothing. Any other result turns the control green.
        If CompleteItksValue(control) <> "nothing" Then
            control.BackColor = Color.PaleGreen
        Else
            ' Check boxes keep their color when incomplete; only other controls turn coral.
            If control.Name.Contains("CheckBox") = False Then
                control.BackColor = Color.LightCoral
            End If
        End If
        ' The flag is set on every call, including calls blocked by the currentItkDisplayEnd test
        ' or by rejected combo text, so filling the form can itself mark the system as modified.
        userModificationSinceSave = True 'si appel de la fonction créer une modif du systeme
    End Sub

End Class
