' Sets up the unit labels and dropdown choices of this form the first time it is used, guarded by
' the initialize flag. The dropdowns are filled from fixed French answer lists, such as Oui/Non,
' and from name tables on the current user's alsarenParameters. InitializeComboBoxItems must run
' before a user picks values, because until then the lists are empty. The two event handlers shown
' have empty bodies, so selecting or loading here changes nothing else.
Partial Public Class frm_ItkExample
    Inherits System.Windows.Forms.Form

#Region "initialization"
    ''' <summary>
    ''' Runs its body only while initialize is False. The flag is set only after every list is
    ''' filled, so later calls do nothing. A call that throws midway, for example from a parameter
    ''' table lookup, leaves the flag False, and the next call starts over.
    ''' </summary>
    Sub InitializeComboBoxItems()
        If initialize = False Then
            ' These labels show the unit expected for the input beside them: euros per hectare for
            ' charges, number of passes for mechanical work, kg of nitrogen, m3 of water, and
            ' tonnes for yields.
            Label_IntercultureManagement_DesherbageChimiqueCharges.Text = "(€/ha)"
            Label_IntercultureManagement_TravauxSolTravauxSuperficiels.Text = "(nbre pass.)"
            Label_SemisCulturePrincipale_EcartementRangs.Text = "(cm)"
            Label_fertilisation_MineraleQuantiteAzoteApportee.Text = "(kg d'N/ha)"
            Label_fertilisation_OrganiqueQuantiteAzoteApportee.Text = "(kg d'N/ha)"
            Label_fertilisation_OrganiqueCoutFertilisation.Text = "(€/ha)"
            Label_ProtectionCulture_HerbicidesCharges.Text = "(€/ha)"
            Label_ProtectionCulture_InsecticidesCharges.Text = "(€/ha)"
            Label_ProtectionCulture_fongicidesCharges.Text = "(€/ha)"
            Label_ProtectionCulture_AutresCharges.Text = "(€/ha)"
            Label_ProtectionCulture_MecaniqueBineuse.Text = "(nbre passage)"
            Label_ProtectionCulture_MecaniqueHerseEtrille.Text = "(nbre passage)"
            Label_ProtectionCulture_MecaniqueHoueRotative.Text = "(nbre passage)"
            Label_ProtectionCulture_BiologiqueCharges.Text = "(€/ha)"
            Label_Irrigation_QuantiteEauApportee.Text = "(m3/ha)"
            Label_Recolte_Rendement.Text = "(T/ha)"
            Label_RecoltPluriAnnuelle_Rendement.Text = "(T MS/ha)"


            ' Clearing first keeps a rerun after a partial failure from doubling entries. Without
            ' it, a box that already got Oui and Non would show four items.
            ComboBox_IntercultureManagement_BroyagePostMoisson.Items.Clear()
            ComboBox_IntercultureManagement_EspeceSemee.Items.Clear()
            ComboBox_IntercultureManagement_MaterielUtilise.Items.Clear()
            ComboBox_IntercultureManagement_TravauxSolLabour.Items.Clear()
            ComboBox_IntercultureManagement_TravauxSolDecompactage.Items.Clear()
            ComboBox_IntercultureManagement_TravauxSolRouleau.Items.Clear()
            ComboBox_SemisCulturePrincipale_EspeceSemee.Items.Clear()
            ComboBox_SemisCulturePrincipale_MaterielUtilise.Items.Clear()
            ComboBox_SemisCulturePrincipale_TraitementSemences.Items.Clear()
            ComboBox_RecoltPluriAnnuelle_EspeceRecoltee.Items.Clear()
            ComboBox_Recolte_EspeceRecoltee.Items.Clear()
            ComboBox_ProtectionCulture_BiologiqueMoyenLutte.Items.Clear()
            ComboBox_Recolte_MaterielUtilise.Items.Clear()
            ComboBox_Recolte_ExportationPailles.Items.Clear()

            ' One array instance is passed to several combo boxes, so Oui/Non appears in each
            ' yes/no dropdown in the same order.
            Dim tableYESNO() As String = {"Oui", "Non"}
            Dim tableCoupeDuSol() As String = {"sans objet", "Travail du sol", "Broyage", "Désherbage chimique", "Gel"}
            Dim tableDateBroyagePostMoisson() As String = {"Précoce", "Moyenne", "Tardive"}
            Dim tableAutresPreventions() As String = {"Aucun", "Trichogramme", "Contans", "Autre"}

            Me.ComboBox_IntercultureManagement_BroyagePostMoisson.Items.AddRange(tableYESNO)

            ' These lists depend on which user is current at the moment of the call.
            ' getWorkMaterialSemisTable feeds both sowing equipment boxes, and getCultureNameTable
            ' feeds three species boxes.
            Me.ComboBox_IntercultureManagement_EspeceSemee.Items.AddRange(main.users.getCurrentUser.alsarenParameters.getIntermediateCultureNameTable())
            Me.ComboBox_IntercultureManagement_MaterielUtilise.Items.AddRange(main.users.getCurrentUser.alsarenParameters.getWorkMaterialSemisTable())
            Me.ComboBox_IntercultureManagement_TravauxSolLabour.Items.AddRange(tableYESNO)
            Me.ComboBox_IntercultureManagement_TravauxSolDecompactage.Items.AddRange(tableYESNO)
            Me.ComboBox_IntercultureManagement_TravauxSolRouleau.Items.AddRange(tableYESNO)
            Me.ComboBox_SemisCulturePrincipale_EspeceSemee.Items.AddRange(main.users.getCurrentUser.alsarenParameters.getCultureNameTable())
            Me.ComboBox_SemisCulturePrincipale_MaterielUtilise.Items.AddRange(main.users.getCurrentUser.alsarenParameters.getWorkMaterialSemisTable())
            Me.ComboBox_SemisCulturePrincipale_TraitementSemences.Items.AddRange(tableYESNO)
            Me.ComboBox_RecoltPluriAnnuelle_EspeceRecoltee.Items.AddRange(main.users.getCurrentUser.alsarenParameters.getCultureNameTable())
            Me.ComboBox_Recolte_EspeceRecoltee.Items.AddRange(main.users.getCurrentUser.alsarenParameters.getCultureNameTable())
            Me.ComboBox_ProtectionCulture_BiologiqueMoyenLutte.Items.AddRange(tableAutresPreventions)
            Me.ComboBox_Recolte_MaterielUtilise.Items.AddRange(main.users.getCurrentUser.alsarenParameters.getWorkMaterialHarvestWorkTable())
            Me.ComboBox_Recolte_ExportationPailles.Items.AddRange(tableYESNO)

            ' Set only after all AddRange calls succeed, so the guard closes on a fully populated
            ' form.
            initialize = True
        End If
    End Sub
#End Region

    Private Sub frm_ItkExample_Load(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Wired to the soil labour dropdown, but the body is empty, so changing that choice triggers
    ''' no further action here.
    ''' </summary>
    Private Sub ComboBox_IntercultureManagement_TravauxSolLabour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_IntercultureManagement_TravauxSolLabour.SelectedIndexChanged

    End Sub
End Class
