' Declares the control fields of a Windows Forms form that the designer attribute marks as
' designer-maintained. The fields sit under group boxes named for intercrop management, main-crop
' sowing, fertilizer, crop protection, irrigation, harvest, multi-annual harvest and observations,
' each with labels and inputs such as combo boxes, numeric up-downs, text boxes, check boxes and
' tab controls. No line here creates a control, so each field stays Nothing until assigned. Every
' control field is WithEvents, so any Handles clause naming one is hooked up when the field is
' assigned. Being Partial, the class merges with its other declarations at compile time.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ItkExample
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach the control, and WithEvents makes the field
    ''' a property whose setter detaches Handles-based event handlers from the old control and
    ''' attaches them to the new one, so replacing a control keeps its wiring.
    ''' </summary>
    Friend WithEvents GroupBoxIntermediateCultureManagement As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Numbered labels carry no section in their names. Renaming any WithEvents field also means
    ''' changing every Handles clause and reference that uses the old name.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSemisPrincipalCulture As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Combo box names follow a ComboBox_Section_Item pattern, so
    ''' ComboBox_IntercultureManagement_EspeceSemee belongs with the intercrop management inputs by
    ''' prefix alone; keeping new fields on this pattern keeps that grouping readable.
    ''' </summary>
    Friend WithEvents ComboBox_IntercultureManagement_MaterielUtilise As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_IntercultureManagement_EspeceSemee As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declaration order sets no layout or nesting: which group box a control appears in depends on
    ''' whose Controls collection it is added to, not on where its field is declared here.
    ''' </summary>
    Friend WithEvents GroupBoxIntercultureSoilWork As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_IntercultureManagement_TravauxSolRouleau As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_IntercultureManagement_TravauxSolLabour As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_IntercultureManagement_TravauxSolDecompactage As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxIntercultureChimical As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SemisCulturePrincipale_MaterielUtilise As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SemisCulturePrincipale_EspeceSemee As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SemisCulturePrincipale_TraitementSemences As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxFertilizer As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCultureProtection As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' GroupBox9, GroupBox1, GroupBox3 and GroupBox4 have no section in their names, so only where
    ''' they are placed shows which inputs they gather.
    ''' </summary>
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_ProtectionCulture_BiologiqueMoyenLutte As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxIrrigation As System.Windows.Forms.GroupBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxHarvestCulture As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Recolte_ExportationPailles As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Recolte_MaterielUtilise As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxObservations As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A RichTextBox exposes both Text, the plain characters, and Rtf, the formatted markup, so
    ''' code reading this box or RichTextBox_Observations must pick the property that matches how
    ''' the value is stored.
    ''' </summary>
    Friend WithEvents RichTextBox_ObservationsSystemCulture_999 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBoxHarvestMultiAnnualCulture As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents LabelItkDescription As System.Windows.Forms.Label
    Friend WithEvents GroupBoxYearCulture As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The export, import, delete and add buttons only declare click sources here; any action they
    ''' start comes from handlers attached through their WithEvents fields.
    ''' </summary>
    Friend WithEvents ButtonExportCultureItk As System.Windows.Forms.Button
    Friend WithEvents ButtonImportCultureItk As System.Windows.Forms.Button
    Friend WithEvents ButtonDelCulture As System.Windows.Forms.Button
    Friend WithEvents ButtonAddCultureItk As System.Windows.Forms.Button
    ''' <summary>
    ''' Eight fields share the GroupBoxCB prefix, one for each of the eight sections named by the
    ''' English group boxes above.
    ''' </summary>
    Friend WithEvents GroupBoxCBGestionInterculture As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCBSemisCulturePrincipale As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCBFertilisation As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCBProtectionCulture As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCBRecoltePluriAnnuelle As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCBObservations As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCBRecolte As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCBIrrigation As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox_Observations As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, and by default Minimum is 0, Maximum is 100 and
    ''' DecimalPlaces is 0; assigning a Value outside Minimum to Maximum throws
    ''' ArgumentOutOfRangeException, so writing 150 into a default-range box fails unless Maximum is
    ''' raised first.
    ''' </summary>
    Friend WithEvents NumericUpDown_IntercultureManagement_DesherbageChimiqueIft As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_IntercultureManagement_EspeceSemeeFrequency As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Unlike the numbered labels, the Spe-suffixed labels carry the name of the frequency up-down
    ''' they sit beside, such as NumericUpDown_IntercultureManagement_EspeceSemeeFrequency.
    ''' </summary>
    Friend WithEvents Label_IntercultureManagement_EspeceSemeeSpe As System.Windows.Forms.Label
    Friend WithEvents Label_ProtectionCulture_BiologiqueCharges As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_ProtectionCulture_BiologiqueCharges As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox_NomItk As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_IntercultureManagement_ModeDestructionInterculture As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The sowing date is held in a TextBox, so the control accepts any text; turning it into a
    ''' date has to be done by whatever reads Text, and that step must cope with empty or malformed
    ''' input.
    ''' </summary>
    Friend WithEvents TextBox_SemisCulturePrincipale_DateSemis As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_SemisCulturePrincipale_EspeceSemee_Frequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_SemisCulturePrincipale_EspeceSemee_FrequencySpe As System.Windows.Forms.Label
    ''' <summary>
    ''' The add and delete buttons sit beside TabControl_SemisCulturePrincipale_Semis, which starts
    ''' with the single page SemisCulturePrincipale_Semis; if the last page is removed from
    ''' TabPages, SelectedTab becomes Nothing and code using it must check for that.
    ''' </summary>
    Friend WithEvents Button_SemisCulturePrincipale_DelSemis As System.Windows.Forms.Button
    Friend WithEvents Button_SemisCulturePrincipale_AddSemis As System.Windows.Forms.Button
    Friend WithEvents TabControl_SemisCulturePrincipale_Semis As System.Windows.Forms.TabControl
    Friend WithEvents SemisCulturePrincipale_Semis As System.Windows.Forms.TabPage
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' The multi-annual harvest and harvest sections repeat the same arrangement of add and delete
    ''' buttons, a TabControl with one starting page and a species combo box on it.
    ''' </summary>
    Friend WithEvents Button_RecoltPluriAnnuelle_Delrecolte As System.Windows.Forms.Button
    Friend WithEvents TabControl_RecoltPluriAnnuelle_Recoltes As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox_RecoltPluriAnnuelle_EspeceRecoltee As System.Windows.Forms.ComboBox
    Friend WithEvents Button_RecoltPluriAnnuelle_Addrecolte As System.Windows.Forms.Button
    Friend WithEvents Button_Recolte_DelRecolte As System.Windows.Forms.Button
    Friend WithEvents Button_Recolte_AddRecolte As System.Windows.Forms.Button
    Friend WithEvents TabControl_Recolte_recoltes As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox_Recolte_EspeceRecoltee As System.Windows.Forms.ComboBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each harvest frequency up-down has the same default 0 to 100 integer range as the other
    ''' NumericUpDown fields unless its properties are changed.
    ''' </summary>
    Friend WithEvents NumericUpDown_RecoltPluriAnnuelle_EspeceSemeeFrequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_RecoltPluriAnnuelle_EspeceSemeeFrequencySpe As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Recolte_EspeceSemeeFrequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Recolte_EspeceSemeeFrequencySpe As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three CheckBox and NumericUpDown pairs share a suffix for phosphorus quantity, fertilization
    ''' cost and potash quantity; Checked and Value are independent properties, and nothing in these
    ''' declarations links one to the other.
    ''' </summary>
    Friend WithEvents CheckBox_fertilisation_MineraleQuantitePhosphoreApportee As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown_fertilisation_MineraleQuantitePhosphoreApportee As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox_fertilisation_MineraleCoutFertilisation As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown_fertilisation_MineraleCoutFertilisation As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox_fertilisation_MineraleQuantitePotasseApportee As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown_fertilisation_MineraleQuantitePotasseApportee As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' initialize is a plain Public Boolean, not WithEvents and not a control, so the designer does
    ''' not manage it; it starts False on every new instance of the form.
    ''' </summary>
    Public initialize As Boolean

End Class
