Partial Class frm_ItkExample
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBoxIntermediateCultureManagement = New System.Windows.Forms.GroupBox
        Me.GroupBoxIntercultureSoilWork = New System.Windows.Forms.GroupBox
        Me.Label_IntercultureManagement_TravauxSolTravauxSuperficiels = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBoxIntercultureChimical = New System.Windows.Forms.GroupBox
        Me.Label_IntercultureManagement_DesherbageChimiqueCharges = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox_IntercultureManagement_TravauxSolRouleau = New System.Windows.Forms.ComboBox
        Me.ComboBox_IntercultureManagement_TravauxSolLabour = New System.Windows.Forms.ComboBox
        Me.ComboBox_IntercultureManagement_TravauxSolDecompactage = New System.Windows.Forms.ComboBox
        Me.ComboBox_IntercultureManagement_MaterielUtilise = New System.Windows.Forms.ComboBox
        Me.ComboBox_IntercultureManagement_EspeceSemee = New System.Windows.Forms.ComboBox
        Me.ComboBox_IntercultureManagement_BroyagePostMoisson = New System.Windows.Forms.ComboBox
        Me.GroupBoxSemisPrincipalCulture = New System.Windows.Forms.GroupBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label_SemisCulturePrincipale_EcartementRangs = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBox_SemisCulturePrincipale_MaterielUtilise = New System.Windows.Forms.ComboBox
        Me.ComboBox_SemisCulturePrincipale_EspeceSemee = New System.Windows.Forms.ComboBox
        Me.ComboBox_SemisCulturePrincipale_TraitementSemences = New System.Windows.Forms.ComboBox
        Me.GroupBoxFertilizer = New System.Windows.Forms.GroupBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label_fertilisation_OrganiqueCoutFertilisation = New System.Windows.Forms.Label
        Me.Label_fertilisation_OrganiqueQuantiteAzoteApportee = New System.Windows.Forms.Label
        Me.Label_fertilisation_MineraleQuantiteAzoteApportee = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.GroupBoxCultureProtection = New System.Windows.Forms.GroupBox
        Me.Label_ProtectionCulture_BiologiqueCharges = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label_ProtectionCulture_MecaniqueHoueRotative = New System.Windows.Forms.Label
        Me.Label_ProtectionCulture_MecaniqueHerseEtrille = New System.Windows.Forms.Label
        Me.Label_ProtectionCulture_MecaniqueBineuse = New System.Windows.Forms.Label
        Me.Label_ProtectionCulture_HerbicidesCharges = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label_ProtectionCulture_AutresCharges = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label_ProtectionCulture_fongicidesCharges = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label_ProtectionCulture_InsecticidesCharges = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.ComboBox_ProtectionCulture_BiologiqueMoyenLutte = New System.Windows.Forms.ComboBox
        Me.GroupBoxIrrigation = New System.Windows.Forms.GroupBox
        Me.Label_Irrigation_QuantiteEauApportee = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.GroupBoxHarvestCulture = New System.Windows.Forms.GroupBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label_Recolte_Rendement = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.ComboBox_Recolte_ExportationPailles = New System.Windows.Forms.ComboBox
        Me.ComboBox_Recolte_MaterielUtilise = New System.Windows.Forms.ComboBox
        Me.GroupBoxObservations = New System.Windows.Forms.GroupBox
        Me.RichTextBox_ObservationsSystemCulture_999 = New System.Windows.Forms.RichTextBox
        Me.GroupBoxHarvestMultiAnnualCulture = New System.Windows.Forms.GroupBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label_RecoltPluriAnnuelle_Rendement = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.LabelItkDescription = New System.Windows.Forms.Label
        Me.GroupBoxYearCulture = New System.Windows.Forms.GroupBox
        Me.TextBox_NomItk = New System.Windows.Forms.TextBox
        Me.ButtonDelCulture = New System.Windows.Forms.Button
        Me.ButtonImportCultureItk = New System.Windows.Forms.Button
        Me.ButtonExportCultureItk = New System.Windows.Forms.Button
        Me.ButtonAddCultureItk = New System.Windows.Forms.Button
        Me.GroupBoxCBGestionInterculture = New System.Windows.Forms.GroupBox
        Me.TextBox_IntercultureManagement_ModeDestructionInterculture = New System.Windows.Forms.TextBox
        Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency = New System.Windows.Forms.NumericUpDown
        Me.Label_IntercultureManagement_EspeceSemeeSpe = New System.Windows.Forms.Label
        Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency = New System.Windows.Forms.NumericUpDown
        Me.Label_IntercultureManagement_TravauxSolRouleauSpe = New System.Windows.Forms.Label
        Me.Label_IntercultureManagement_TravauxSolDecompactageSpe = New System.Windows.Forms.Label
        Me.Label_IntercultureManagement_TravauxSolLabourSpe = New System.Windows.Forms.Label
        Me.Label_IntercultureManagement_BroyagePostMoissonSpe = New System.Windows.Forms.Label
        Me.CheckBox_IntercultureManagement_DesherbageChimiqueCharges = New System.Windows.Forms.CheckBox
        Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft = New System.Windows.Forms.NumericUpDown
        Me.GroupBoxCBSemisCulturePrincipale = New System.Windows.Forms.GroupBox
        Me.Button_SemisCulturePrincipale_DelSemis = New System.Windows.Forms.Button
        Me.Button_SemisCulturePrincipale_AddSemis = New System.Windows.Forms.Button
        Me.TabControl_SemisCulturePrincipale_Semis = New System.Windows.Forms.TabControl
        Me.SemisCulturePrincipale_Semis = New System.Windows.Forms.TabPage
        Me.TextBox_SemisCulturePrincipale_DateSemis = New System.Windows.Forms.TextBox
        Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency = New System.Windows.Forms.NumericUpDown
        Me.Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe = New System.Windows.Forms.Label
        Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs = New System.Windows.Forms.NumericUpDown
        Me.Label_SemisCulturePrincipale_DensiteSemisSpe = New System.Windows.Forms.Label
        Me.Label_SemisCulturePrincipale_TraitementSemencesSpe = New System.Windows.Forms.Label
        Me.GroupBoxCBFertilisation = New System.Windows.Forms.GroupBox
        Me.CheckBox_fertilisation_MineraleQuantitePhosphoreApportee = New System.Windows.Forms.CheckBox
        Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee = New System.Windows.Forms.NumericUpDown
        Me.CheckBox_fertilisation_MineraleCoutFertilisation = New System.Windows.Forms.CheckBox
        Me.NumericUpDown_fertilisation_MineraleCoutFertilisation = New System.Windows.Forms.NumericUpDown
        Me.CheckBox_fertilisation_MineraleQuantitePotasseApportee = New System.Windows.Forms.CheckBox
        Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_fertilisation_MineraleNombreApports = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee = New System.Windows.Forms.NumericUpDown
        Me.GroupBoxCBProtectionCulture = New System.Windows.Forms.GroupBox
        Me.NumericUpDown_ProtectionCulture_BiologiqueCharges = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency = New System.Windows.Forms.NumericUpDown
        Me.Label_ProtectionCulture_BiologiqueMoyenLutteSpe = New System.Windows.Forms.Label
        Me.CheckBox_ProtectionCulture_AutresCharges = New System.Windows.Forms.CheckBox
        Me.CheckBox_ProtectionCulture_fongicidesCharges = New System.Windows.Forms.CheckBox
        Me.CheckBox_ProtectionCulture_InsecticidesCharges = New System.Windows.Forms.CheckBox
        Me.CheckBox_ProtectionCulture_HerbicidesCharges = New System.Windows.Forms.CheckBox
        Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_AutresCharges = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_AutresNombrePassages = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_AutresIft = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_fongicidesCharges = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_fongicidesIft = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_InsecticidesCharges = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_InsecticidesIft = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_HerbicidesCharges = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_ProtectionCulture_HerbicidesIft = New System.Windows.Forms.NumericUpDown
        Me.GroupBoxCBRecoltePluriAnnuelle = New System.Windows.Forms.GroupBox
        Me.Button_RecoltPluriAnnuelle_Delrecolte = New System.Windows.Forms.Button
        Me.TabControl_RecoltPluriAnnuelle_Recoltes = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency = New System.Windows.Forms.NumericUpDown
        Me.Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe = New System.Windows.Forms.Label
        Me.ComboBox_RecoltPluriAnnuelle_EspeceRecoltee = New System.Windows.Forms.ComboBox
        Me.NumericUpDown_RecoltPluriAnnuelle_Rendement = New System.Windows.Forms.NumericUpDown
        Me.Button_RecoltPluriAnnuelle_Addrecolte = New System.Windows.Forms.Button
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage = New System.Windows.Forms.NumericUpDown
        Me.GroupBoxCBObservations = New System.Windows.Forms.GroupBox
        Me.RichTextBox_Observations = New System.Windows.Forms.RichTextBox
        Me.GroupBoxCBRecolte = New System.Windows.Forms.GroupBox
        Me.Button_Recolte_DelRecolte = New System.Windows.Forms.Button
        Me.Button_Recolte_AddRecolte = New System.Windows.Forms.Button
        Me.TabControl_Recolte_recoltes = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.NumericUpDown_Recolte_EspeceSemeeFrequency = New System.Windows.Forms.NumericUpDown
        Me.Label_Recolte_EspeceSemeeFrequencySpe = New System.Windows.Forms.Label
        Me.ComboBox_Recolte_EspeceRecoltee = New System.Windows.Forms.ComboBox
        Me.NumericUpDown_Recolte_ExportationPaillesFrequency = New System.Windows.Forms.NumericUpDown
        Me.Label_Recolte_ExportationPaillesSpe = New System.Windows.Forms.Label
        Me.NumericUpDown_Recolte_Rendement = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_Recolte_NombrePassages = New System.Windows.Forms.NumericUpDown
        Me.GroupBoxCBIrrigation = New System.Windows.Forms.GroupBox
        Me.NumericUpDown_Irrigation_QuantiteEauApportee = New System.Windows.Forms.NumericUpDown
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBoxIntermediateCultureManagement.SuspendLayout()
        Me.GroupBoxIntercultureSoilWork.SuspendLayout()
        Me.GroupBoxIntercultureChimical.SuspendLayout()
        Me.GroupBoxSemisPrincipalCulture.SuspendLayout()
        Me.GroupBoxFertilizer.SuspendLayout()
        Me.GroupBoxCultureProtection.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBoxIrrigation.SuspendLayout()
        Me.GroupBoxHarvestCulture.SuspendLayout()
        Me.GroupBoxObservations.SuspendLayout()
        Me.GroupBoxHarvestMultiAnnualCulture.SuspendLayout()
        Me.GroupBoxYearCulture.SuspendLayout()
        Me.GroupBoxCBGestionInterculture.SuspendLayout()
        CType(Me.NumericUpDown_IntercultureManagement_EspeceSemeeFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_IntercultureManagement_TravauxSolRouleauFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_IntercultureManagement_TravauxSolDecompactageFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_IntercultureManagement_TravauxSolLabourFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_IntercultureManagement_BroyagePostMoissonFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_IntercultureManagement_TravauxSolTravauxSuperficiels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueNombrePassages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_IntercultureManagement_DesherbageChimiqueIft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCBSemisCulturePrincipale.SuspendLayout()
        Me.TabControl_SemisCulturePrincipale_Semis.SuspendLayout()
        Me.SemisCulturePrincipale_Semis.SuspendLayout()
        CType(Me.NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_SemisCulturePrincipale_NombreVarietesSemees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_SemisCulturePrincipale_DensiteSemis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_SemisCulturePrincipale_TraitementSemencesFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_SemisCulturePrincipale_EcartementRangs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCBFertilisation.SuspendLayout()
        CType(Me.NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_fertilisation_MineraleCoutFertilisation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_fertilisation_MineraleQuantitePotasseApportee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_fertilisation_OrganiqueCoutFertilisation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_fertilisation_OrganiqueNombreApportLisier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_fertilisation_OrganiqueNombreApportFumier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_fertilisation_OrganiqueQuantiteAzoteApportee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_fertilisation_MineraleNombreApports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_fertilisation_MineraleQuantiteAzoteApportee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCBProtectionCulture.SuspendLayout()
        CType(Me.NumericUpDown_ProtectionCulture_BiologiqueCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_BiologiqueMoyenLutteFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_MecaniqueHoueRotative, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_MecaniqueHerseEtrille, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_MecaniqueBineuse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_AutresCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_AutresNombrePassages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_AutresIft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_fongicidesCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_fongicidesNombrePassages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_fongicidesIft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_InsecticidesCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_InsecticidesNombrePassages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_InsecticidesIft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_HerbicidesCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_HerbicidesNombrePassages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ProtectionCulture_HerbicidesIft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCBRecoltePluriAnnuelle.SuspendLayout()
        Me.TabControl_RecoltPluriAnnuelle_Recoltes.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_Rendement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_NombreFauches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_NombreFoin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_RecoltPluriAnnuelle_NombreEnsilage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCBObservations.SuspendLayout()
        Me.GroupBoxCBRecolte.SuspendLayout()
        Me.TabControl_Recolte_recoltes.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.NumericUpDown_Recolte_EspeceSemeeFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Recolte_ExportationPaillesFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Recolte_Rendement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Recolte_NombrePassages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCBIrrigation.SuspendLayout()
        CType(Me.NumericUpDown_Irrigation_QuantiteEauApportee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxIntermediateCultureManagement
        '
        Me.GroupBoxIntermediateCultureManagement.BackColor = System.Drawing.Color.Thistle
        Me.GroupBoxIntermediateCultureManagement.Controls.Add(Me.GroupBoxIntercultureSoilWork)
        Me.GroupBoxIntermediateCultureManagement.Controls.Add(Me.GroupBoxIntercultureChimical)
        Me.GroupBoxIntermediateCultureManagement.Controls.Add(Me.Label9)
        Me.GroupBoxIntermediateCultureManagement.Controls.Add(Me.Label6)
        Me.GroupBoxIntermediateCultureManagement.Controls.Add(Me.Label5)
        Me.GroupBoxIntermediateCultureManagement.Controls.Add(Me.Label4)
        Me.GroupBoxIntermediateCultureManagement.Controls.Add(Me.Label3)
        Me.GroupBoxIntermediateCultureManagement.Controls.Add(Me.Label2)
        Me.GroupBoxIntermediateCultureManagement.Controls.Add(Me.Label1)
        Me.GroupBoxIntermediateCultureManagement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxIntermediateCultureManagement.Location = New System.Drawing.Point(56, 2)
        Me.GroupBoxIntermediateCultureManagement.Name = "GroupBoxIntermediateCultureManagement"
        Me.GroupBoxIntermediateCultureManagement.Size = New System.Drawing.Size(408, 441)
        Me.GroupBoxIntermediateCultureManagement.TabIndex = 0
        Me.GroupBoxIntermediateCultureManagement.TabStop = False
        Me.GroupBoxIntermediateCultureManagement.Text = "Mode de gestion de l'interculture précédente :"
        '
        'GroupBoxIntercultureSoilWork
        '
        Me.GroupBoxIntercultureSoilWork.Controls.Add(Me.Label_IntercultureManagement_TravauxSolTravauxSuperficiels)
        Me.GroupBoxIntercultureSoilWork.Controls.Add(Me.Label14)
        Me.GroupBoxIntercultureSoilWork.Controls.Add(Me.Label11)
        Me.GroupBoxIntercultureSoilWork.Controls.Add(Me.Label12)
        Me.GroupBoxIntercultureSoilWork.Controls.Add(Me.Label13)
        Me.GroupBoxIntercultureSoilWork.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxIntercultureSoilWork.Location = New System.Drawing.Point(10, 312)
        Me.GroupBoxIntercultureSoilWork.Name = "GroupBoxIntercultureSoilWork"
        Me.GroupBoxIntercultureSoilWork.Size = New System.Drawing.Size(309, 115)
        Me.GroupBoxIntercultureSoilWork.TabIndex = 18
        Me.GroupBoxIntercultureSoilWork.TabStop = False
        Me.GroupBoxIntercultureSoilWork.Text = "Travaux du sol entre récolte du précédent et semis de la culture :"
        '
        'Label_IntercultureManagement_TravauxSolTravauxSuperficiels
        '
        Me.Label_IntercultureManagement_TravauxSolTravauxSuperficiels.AutoSize = True
        Me.Label_IntercultureManagement_TravauxSolTravauxSuperficiels.Location = New System.Drawing.Point(229, 45)
        Me.Label_IntercultureManagement_TravauxSolTravauxSuperficiels.Name = "Label_IntercultureManagement_TravauxSolTravauxSuperficiels"
        Me.Label_IntercultureManagement_TravauxSolTravauxSuperficiels.Size = New System.Drawing.Size(15, 15)
        Me.Label_IntercultureManagement_TravauxSolTravauxSuperficiels.TabIndex = 18
        Me.Label_IntercultureManagement_TravauxSolTravauxSuperficiels.Text = "()"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(21, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(209, 13)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Rouleau (mettre non si semis en combiné) :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(184, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Labour :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(144, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Décompactage :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(214, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Travaux superficiels (-15cm de profondeur) :"
        '
        'GroupBoxIntercultureChimical
        '
        Me.GroupBoxIntercultureChimical.Controls.Add(Me.Label_IntercultureManagement_DesherbageChimiqueCharges)
        Me.GroupBoxIntercultureChimical.Controls.Add(Me.Label10)
        Me.GroupBoxIntercultureChimical.Controls.Add(Me.Label8)
        Me.GroupBoxIntercultureChimical.Controls.Add(Me.Label7)
        Me.GroupBoxIntercultureChimical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxIntercultureChimical.Location = New System.Drawing.Point(10, 167)
        Me.GroupBoxIntercultureChimical.Name = "GroupBoxIntercultureChimical"
        Me.GroupBoxIntercultureChimical.Size = New System.Drawing.Size(309, 139)
        Me.GroupBoxIntercultureChimical.TabIndex = 17
        Me.GroupBoxIntercultureChimical.TabStop = False
        Me.GroupBoxIntercultureChimical.Text = "Désherbage chimique en interculture :"
        '
        'Label_IntercultureManagement_DesherbageChimiqueCharges
        '
        Me.Label_IntercultureManagement_DesherbageChimiqueCharges.AutoSize = True
        Me.Label_IntercultureManagement_DesherbageChimiqueCharges.Location = New System.Drawing.Point(229, 104)
        Me.Label_IntercultureManagement_DesherbageChimiqueCharges.Name = "Label_IntercultureManagement_DesherbageChimiqueCharges"
        Me.Label_IntercultureManagement_DesherbageChimiqueCharges.Size = New System.Drawing.Size(15, 15)
        Me.Label_IntercultureManagement_DesherbageChimiqueCharges.TabIndex = 14
        Me.Label_IntercultureManagement_DesherbageChimiqueCharges.Text = "()"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(196, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "IFT :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(173, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Charges :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(112, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Nombre de passages :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(208, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Préparation du semis de la culture :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(157, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Matériel utilisé :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(233, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Mode de destruction de la culture intermédiaire :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(388, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Implantation éventuelle d'une culture intermédiaire (ou repousses) :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(214, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Culture intermédiaire semée (ou repousses) :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(215, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Broyage ou rebroyage des pailles chaumes :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Post-moisson :"
        '
        'ComboBox_IntercultureManagement_TravauxSolRouleau
        '
        Me.ComboBox_IntercultureManagement_TravauxSolRouleau.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_IntercultureManagement_TravauxSolRouleau.FormattingEnabled = True
        Me.ComboBox_IntercultureManagement_TravauxSolRouleau.Location = New System.Drawing.Point(5, 404)
        Me.ComboBox_IntercultureManagement_TravauxSolRouleau.Name = "ComboBox_IntercultureManagement_TravauxSolRouleau"
        Me.ComboBox_IntercultureManagement_TravauxSolRouleau.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_IntercultureManagement_TravauxSolRouleau.TabIndex = 11
        '
        'ComboBox_IntercultureManagement_TravauxSolLabour
        '
        Me.ComboBox_IntercultureManagement_TravauxSolLabour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_IntercultureManagement_TravauxSolLabour.FormattingEnabled = True
        Me.ComboBox_IntercultureManagement_TravauxSolLabour.ItemHeight = 13
        Me.ComboBox_IntercultureManagement_TravauxSolLabour.Location = New System.Drawing.Point(5, 335)
        Me.ComboBox_IntercultureManagement_TravauxSolLabour.Name = "ComboBox_IntercultureManagement_TravauxSolLabour"
        Me.ComboBox_IntercultureManagement_TravauxSolLabour.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_IntercultureManagement_TravauxSolLabour.TabIndex = 8
        '
        'ComboBox_IntercultureManagement_TravauxSolDecompactage
        '
        Me.ComboBox_IntercultureManagement_TravauxSolDecompactage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_IntercultureManagement_TravauxSolDecompactage.FormattingEnabled = True
        Me.ComboBox_IntercultureManagement_TravauxSolDecompactage.Location = New System.Drawing.Point(5, 381)
        Me.ComboBox_IntercultureManagement_TravauxSolDecompactage.Name = "ComboBox_IntercultureManagement_TravauxSolDecompactage"
        Me.ComboBox_IntercultureManagement_TravauxSolDecompactage.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_IntercultureManagement_TravauxSolDecompactage.TabIndex = 10
        '
        'ComboBox_IntercultureManagement_MaterielUtilise
        '
        Me.ComboBox_IntercultureManagement_MaterielUtilise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_IntercultureManagement_MaterielUtilise.FormattingEnabled = True
        Me.ComboBox_IntercultureManagement_MaterielUtilise.Location = New System.Drawing.Point(5, 107)
        Me.ComboBox_IntercultureManagement_MaterielUtilise.Name = "ComboBox_IntercultureManagement_MaterielUtilise"
        Me.ComboBox_IntercultureManagement_MaterielUtilise.Size = New System.Drawing.Size(142, 21)
        Me.ComboBox_IntercultureManagement_MaterielUtilise.TabIndex = 3
        '
        'ComboBox_IntercultureManagement_EspeceSemee
        '
        Me.ComboBox_IntercultureManagement_EspeceSemee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_IntercultureManagement_EspeceSemee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_IntercultureManagement_EspeceSemee.FormattingEnabled = True
        Me.ComboBox_IntercultureManagement_EspeceSemee.ItemHeight = 13
        Me.ComboBox_IntercultureManagement_EspeceSemee.Location = New System.Drawing.Point(5, 84)
        Me.ComboBox_IntercultureManagement_EspeceSemee.Name = "ComboBox_IntercultureManagement_EspeceSemee"
        Me.ComboBox_IntercultureManagement_EspeceSemee.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_IntercultureManagement_EspeceSemee.TabIndex = 2
        '
        'ComboBox_IntercultureManagement_BroyagePostMoisson
        '
        Me.ComboBox_IntercultureManagement_BroyagePostMoisson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_IntercultureManagement_BroyagePostMoisson.FormattingEnabled = True
        Me.ComboBox_IntercultureManagement_BroyagePostMoisson.Location = New System.Drawing.Point(5, 37)
        Me.ComboBox_IntercultureManagement_BroyagePostMoisson.Name = "ComboBox_IntercultureManagement_BroyagePostMoisson"
        Me.ComboBox_IntercultureManagement_BroyagePostMoisson.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_IntercultureManagement_BroyagePostMoisson.TabIndex = 1
        '
        'GroupBoxSemisPrincipalCulture
        '
        Me.GroupBoxSemisPrincipalCulture.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GroupBoxSemisPrincipalCulture.Controls.Add(Me.Label60)
        Me.GroupBoxSemisPrincipalCulture.Controls.Add(Me.Label_SemisCulturePrincipale_EcartementRangs)
        Me.GroupBoxSemisPrincipalCulture.Controls.Add(Me.Label19)
        Me.GroupBoxSemisPrincipalCulture.Controls.Add(Me.Label20)
        Me.GroupBoxSemisPrincipalCulture.Controls.Add(Me.Label21)
        Me.GroupBoxSemisPrincipalCulture.Controls.Add(Me.Label22)
        Me.GroupBoxSemisPrincipalCulture.Controls.Add(Me.Label16)
        Me.GroupBoxSemisPrincipalCulture.Controls.Add(Me.Label17)
        Me.GroupBoxSemisPrincipalCulture.Controls.Add(Me.Label18)
        Me.GroupBoxSemisPrincipalCulture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSemisPrincipalCulture.Location = New System.Drawing.Point(56, 459)
        Me.GroupBoxSemisPrincipalCulture.Name = "GroupBoxSemisPrincipalCulture"
        Me.GroupBoxSemisPrincipalCulture.Size = New System.Drawing.Size(408, 307)
        Me.GroupBoxSemisPrincipalCulture.TabIndex = 1
        Me.GroupBoxSemisPrincipalCulture.TabStop = False
        Me.GroupBoxSemisPrincipalCulture.Text = "Semis de la culture principale :"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(165, 134)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(64, 13)
        Me.Label60.TabIndex = 36
        Me.Label60.Text = "Fréquence :"
        '
        'Label_SemisCulturePrincipale_EcartementRangs
        '
        Me.Label_SemisCulturePrincipale_EcartementRangs.AutoSize = True
        Me.Label_SemisCulturePrincipale_EcartementRangs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SemisCulturePrincipale_EcartementRangs.Location = New System.Drawing.Point(233, 228)
        Me.Label_SemisCulturePrincipale_EcartementRangs.Name = "Label_SemisCulturePrincipale_EcartementRangs"
        Me.Label_SemisCulturePrincipale_EcartementRangs.Size = New System.Drawing.Size(17, 15)
        Me.Label_SemisCulturePrincipale_EcartementRangs.TabIndex = 35
        Me.Label_SemisCulturePrincipale_EcartementRangs.Text = "()"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(89, 181)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(144, 13)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Nombre de variétés semées :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(153, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 13)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "Date de semis :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(152, 157)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 13)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "Matériel utilisé :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(150, 109)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 13)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "Espèce semée :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(138, 205)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 13)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Densité de semis :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(99, 254)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 13)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Traitement des semences :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(117, 230)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 13)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Ecartement des rangs :"
        '
        'ComboBox_SemisCulturePrincipale_MaterielUtilise
        '
        Me.ComboBox_SemisCulturePrincipale_MaterielUtilise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_SemisCulturePrincipale_MaterielUtilise.FormattingEnabled = True
        Me.ComboBox_SemisCulturePrincipale_MaterielUtilise.Location = New System.Drawing.Point(3, 80)
        Me.ComboBox_SemisCulturePrincipale_MaterielUtilise.Name = "ComboBox_SemisCulturePrincipale_MaterielUtilise"
        Me.ComboBox_SemisCulturePrincipale_MaterielUtilise.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox_SemisCulturePrincipale_MaterielUtilise.TabIndex = 14
        '
        'ComboBox_SemisCulturePrincipale_EspeceSemee
        '
        Me.ComboBox_SemisCulturePrincipale_EspeceSemee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_SemisCulturePrincipale_EspeceSemee.FormattingEnabled = True
        Me.ComboBox_SemisCulturePrincipale_EspeceSemee.Location = New System.Drawing.Point(3, 32)
        Me.ComboBox_SemisCulturePrincipale_EspeceSemee.Name = "ComboBox_SemisCulturePrincipale_EspeceSemee"
        Me.ComboBox_SemisCulturePrincipale_EspeceSemee.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox_SemisCulturePrincipale_EspeceSemee.TabIndex = 13
        '
        'ComboBox_SemisCulturePrincipale_TraitementSemences
        '
        Me.ComboBox_SemisCulturePrincipale_TraitementSemences.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_SemisCulturePrincipale_TraitementSemences.FormattingEnabled = True
        Me.ComboBox_SemisCulturePrincipale_TraitementSemences.Location = New System.Drawing.Point(3, 177)
        Me.ComboBox_SemisCulturePrincipale_TraitementSemences.Name = "ComboBox_SemisCulturePrincipale_TraitementSemences"
        Me.ComboBox_SemisCulturePrincipale_TraitementSemences.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_SemisCulturePrincipale_TraitementSemences.TabIndex = 18
        '
        'GroupBoxFertilizer
        '
        Me.GroupBoxFertilizer.BackColor = System.Drawing.Color.PapayaWhip
        Me.GroupBoxFertilizer.Controls.Add(Me.Label66)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label63)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label62)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label_fertilisation_OrganiqueCoutFertilisation)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label_fertilisation_OrganiqueQuantiteAzoteApportee)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label_fertilisation_MineraleQuantiteAzoteApportee)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label23)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label15)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label30)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label31)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label32)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label33)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label34)
        Me.GroupBoxFertilizer.Controls.Add(Me.Label35)
        Me.GroupBoxFertilizer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxFertilizer.Location = New System.Drawing.Point(736, 688)
        Me.GroupBoxFertilizer.Name = "GroupBoxFertilizer"
        Me.GroupBoxFertilizer.Size = New System.Drawing.Size(324, 308)
        Me.GroupBoxFertilizer.TabIndex = 2
        Me.GroupBoxFertilizer.TabStop = False
        Me.GroupBoxFertilizer.Text = "Fertilisation :"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(15, 158)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(214, 13)
        Me.Label66.TabIndex = 41
        Me.Label66.Text = "Coût de la fertilisation phospho-potassique : "
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(82, 99)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(147, 13)
        Me.Label63.TabIndex = 40
        Me.Label63.Text = "Quantité de potasse apporté :"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(69, 68)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(160, 13)
        Me.Label62.TabIndex = 39
        Me.Label62.Text = "Quantité de phosphore apporté :"
        '
        'Label_fertilisation_OrganiqueCoutFertilisation
        '
        Me.Label_fertilisation_OrganiqueCoutFertilisation.AutoSize = True
        Me.Label_fertilisation_OrganiqueCoutFertilisation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fertilisation_OrganiqueCoutFertilisation.Location = New System.Drawing.Point(231, 276)
        Me.Label_fertilisation_OrganiqueCoutFertilisation.Name = "Label_fertilisation_OrganiqueCoutFertilisation"
        Me.Label_fertilisation_OrganiqueCoutFertilisation.Size = New System.Drawing.Size(17, 15)
        Me.Label_fertilisation_OrganiqueCoutFertilisation.TabIndex = 38
        Me.Label_fertilisation_OrganiqueCoutFertilisation.Text = "()"
        '
        'Label_fertilisation_OrganiqueQuantiteAzoteApportee
        '
        Me.Label_fertilisation_OrganiqueQuantiteAzoteApportee.AutoSize = True
        Me.Label_fertilisation_OrganiqueQuantiteAzoteApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fertilisation_OrganiqueQuantiteAzoteApportee.Location = New System.Drawing.Point(231, 204)
        Me.Label_fertilisation_OrganiqueQuantiteAzoteApportee.Name = "Label_fertilisation_OrganiqueQuantiteAzoteApportee"
        Me.Label_fertilisation_OrganiqueQuantiteAzoteApportee.Size = New System.Drawing.Size(17, 15)
        Me.Label_fertilisation_OrganiqueQuantiteAzoteApportee.TabIndex = 37
        Me.Label_fertilisation_OrganiqueQuantiteAzoteApportee.Text = "()"
        '
        'Label_fertilisation_MineraleQuantiteAzoteApportee
        '
        Me.Label_fertilisation_MineraleQuantiteAzoteApportee.AutoSize = True
        Me.Label_fertilisation_MineraleQuantiteAzoteApportee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fertilisation_MineraleQuantiteAzoteApportee.Location = New System.Drawing.Point(235, 37)
        Me.Label_fertilisation_MineraleQuantiteAzoteApportee.Name = "Label_fertilisation_MineraleQuantiteAzoteApportee"
        Me.Label_fertilisation_MineraleQuantiteAzoteApportee.Size = New System.Drawing.Size(17, 15)
        Me.Label_fertilisation_MineraleQuantiteAzoteApportee.TabIndex = 36
        Me.Label_fertilisation_MineraleQuantiteAzoteApportee.Text = "()"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(66, 278)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(163, 13)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "Coût de la fertilisation organique :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(48, 129)
        Me.Label15.Name = "Label15"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
