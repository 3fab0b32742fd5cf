' Declares the controls of a Windows Forms window and releases its component container when the
' form is disposed. The controls are text boxes, list views paired with buttons, group boxes,
' labels, panels, numeric inputs, a data grid view, a tab control with tab pages, a timer, a
' tooltip and a save-file dialog. Each control is held in a Friend WithEvents field, so handlers
' declared with Handles clauses follow whatever object the field holds. Dispose has to finish with
' the base class call so that the form's own window resources are released after its components.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ParametersManagement
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even when disposing the container throws, so
        ' the window handle and base-class resources are still freed in that case.
        Try
            ' disposing is False when the call comes from the finalizer, and managed objects must
            ' not be touched then. components can still be Nothing if no component was ever placed
            ' in it, which is why it is checked before use.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes every component that was added to it, in one
                ' call.
                components.Dispose()
            End If
        Finally
            ' Passing the same flag lets the base class apply the same managed-versus-unmanaged
            ' rule. Calling it last means the container is released before the form itself.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a different object to one of these fields detaches the
    ''' Handles-bound handlers from the old object and attaches them to the new one. Setting a field
    ''' to Nothing silently stops its events from reaching those handlers.
    ''' </summary>
    Friend WithEvents groupBoxImportExcelFile As System.Windows.Forms.GroupBox
    Friend WithEvents textBoxPreviousNextExcelFilePath As System.Windows.Forms.TextBox
    Friend WithEvents buttonExcelChoice As System.Windows.Forms.Button
    Friend WithEvents ButtonSaveParameters As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop, so its handler
    ''' can change controls directly. It fires only while Enabled is True.
    ''' </summary>
    Friend WithEvents TimerRefreshButton As System.Windows.Forms.Timer
    ''' <summary>
    ''' One ToolTip component can supply tips for many controls: each text is registered per control
    ''' with SetToolTip rather than stored on the control.
    ''' </summary>
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonParametersSourcesVisualisation As System.Windows.Forms.Button
    Friend WithEvents GroupBoxLegende As System.Windows.Forms.GroupBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonSaveAdministrateur As System.Windows.Forms.Button
    Friend WithEvents ButtonImportParametersFile As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAdministrationFonctionnality As System.Windows.Forms.GroupBox
    Friend WithEvents LabelAlsarenParametersVersion As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNewParametersVersion As System.Windows.Forms.TextBox
    Friend WithEvents TabPageWorkParameters As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonGrindingWorkModifyWork As System.Windows.Forms.Button
    Friend WithEvents ButtonGrindingWorkDelWork As System.Windows.Forms.Button
    Friend WithEvents ButtonGrindingWorkAddWork As System.Windows.Forms.Button
    ''' <summary>
    ''' A ListView only displays items. Any data behind a row has to be kept in sync separately, for
    ''' example through an item's Tag or by its index.
    ''' </summary>
    Friend WithEvents ListViewBroyage As System.Windows.Forms.ListView
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ListViewFerlizerParameters As System.Windows.Forms.ListView
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonSprayWorkModifyWork As System.Windows.Forms.Button
    Friend WithEvents ButtonSprayWorkDelWork As System.Windows.Forms.Button
    Friend WithEvents ButtonSprayWorkAddWork As System.Windows.Forms.Button
    Friend WithEvents ListViewPulverisation As System.Windows.Forms.ListView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonMecanicalWorkModifyWork As System.Windows.Forms.Button
    Friend WithEvents ButtonMecanicalWorkDelWork As System.Windows.Forms.Button
    Friend WithEvents ButtonMecanicalWorkAddWork As System.Windows.Forms.Button
    Friend WithEvents ListViewMecanicalWork As System.Windows.Forms.ListView
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonHarvestModifyWork As System.Windows.Forms.Button
    Friend WithEvents ButtonHarvestDelWork As System.Windows.Forms.Button
    Friend WithEvents ListViewHarvest As System.Windows.Forms.ListView
    Friend WithEvents ButtonHarvestAddWork As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ListViewIrrigation As System.Windows.Forms.ListView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonSpreaderWorkModifyWork As System.Windows.Forms.Button
    Friend WithEvents ButtonSpreaderWorkDelWork As System.Windows.Forms.Button
    Friend WithEvents ListViewEpandage As System.Windows.Forms.ListView
    Friend WithEvents ButtonSpreaderWorkAddWork As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonSoilWorkModifyWork As System.Windows.Forms.Button
    Friend WithEvents ButtonSoilWorkDelWork As System.Windows.Forms.Button
    Friend WithEvents ButtonSoilWorkAddWork As System.Windows.Forms.Button
    Friend WithEvents ListViewSoilWorkParameters As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonSemisModifyWork As System.Windows.Forms.Button
    Friend WithEvents ButtonSemisDelWork As System.Windows.Forms.Button
    Friend WithEvents ButtonSemisAddWork As System.Windows.Forms.Button
    Friend WithEvents ListViewSemisParameters As System.Windows.Forms.ListView
    Friend WithEvents TabPageIntermediateCulturesParameters As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxIFTherbicideInterculture As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxAddHerbicideInterculture As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown exposes its value as a Decimal and keeps it clamped between Minimum and
    ''' Maximum. A value assigned outside that range throws instead of being clipped.
    ''' </summary>
    Friend WithEvents NumericUpDownIntermediateCultureIftCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBoxIntermediateCultureProgramTypeName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonAddHerbicides As System.Windows.Forms.Button
    Friend WithEvents ListViewIntermediateCultureWeeding As System.Windows.Forms.ListView
    Friend WithEvents GroupBoxAddModifyIntermediateCulture As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDownIntermediateCultureCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelIntermediateCultureNameUnit As System.Windows.Forms.Label
    Friend WithEvents TextBoxIntermediateCUltureName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonValidateAddIntermediateCUlture As System.Windows.Forms.Button
    Friend WithEvents ButtonOrganizeNameDown As System.Windows.Forms.Button
    Friend WithEvents ButtonOrganizeNameUp As System.Windows.Forms.Button
    Friend WithEvents ButtonModifyIntermediateCulture As System.Windows.Forms.Button
    Friend WithEvents ButtonDelIntermediateCulture As System.Windows.Forms.Button
    Friend WithEvents ButtonAddIntermediateCulture As System.Windows.Forms.Button
    Friend WithEvents ListViewIntermediateCulturesParameters As System.Windows.Forms.ListView
    Friend WithEvents TabPageCulturesParameters As System.Windows.Forms.TabPage
    Friend WithEvents LabelSupprCulture As System.Windows.Forms.Label
    ''' <summary>
    ''' A DataGridView that has no data source keeps its values in its own rows and cells, and edits
    ''' there change only the grid.
    ''' </summary>
    Friend WithEvents DataGridViewCulturesParameters As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Only the selected TabPage of a TabControl is shown. Controls on hidden pages still exist and
    ''' keep their values.
    ''' </summary>
    Friend WithEvents TabControlParameters As System.Windows.Forms.TabControl
    Friend WithEvents ButtonFertilizerModify As System.Windows.Forms.Button
    Friend WithEvents ButtonFertilizerDel As System.Windows.Forms.Button
    Friend WithEvents ButtonFertilizerAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonIrrigationModify As System.Windows.Forms.Button
    Friend WithEvents ButtonIrrigationDel As System.Windows.Forms.Button
    Friend WithEvents ButtonIrrigationAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonExportParameterToExcel As System.Windows.Forms.Button
    ''' <summary>
    ''' SaveFileDialog only picks a path: ShowDialog returns DialogResult.OK when confirmed and
    ''' FileName then holds the chosen path. Nothing is written to disk by the dialog unless
    ''' OpenFile or other code does it.
    ''' </summary>
    Friend WithEvents SaveFileDialogExcel As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ButtonCultureParameterDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonCultureParameterDuplicate As System.Windows.Forms.Button
    Friend WithEvents ButtonCultureParameterAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonExportParameterFile As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButtonExplanationCalculCoeffK As System.Windows.Forms.Button

    'Gestion des paramètres
End Class
