Partial Class frm_ParametersManagement
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ParametersManagement))
        Me.groupBoxImportExcelFile = New System.Windows.Forms.GroupBox()
        Me.textBoxPreviousNextExcelFilePath = New System.Windows.Forms.TextBox()
        Me.buttonExcelChoice = New System.Windows.Forms.Button()
        Me.TimerRefreshButton = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonExportParameterFile = New System.Windows.Forms.Button()
        Me.ButtonExportParameterToExcel = New System.Windows.Forms.Button()
        Me.ButtonSaveAdministrateur = New System.Windows.Forms.Button()
        Me.ButtonImportParametersFile = New System.Windows.Forms.Button()
        Me.ButtonParametersSourcesVisualisation = New System.Windows.Forms.Button()
        Me.ButtonSaveParameters = New System.Windows.Forms.Button()
        Me.ButtonAddHerbicides = New System.Windows.Forms.Button()
        Me.ButtonOrganizeNameDown = New System.Windows.Forms.Button()
        Me.ButtonOrganizeNameUp = New System.Windows.Forms.Button()
        Me.ButtonModifyIntermediateCulture = New System.Windows.Forms.Button()
        Me.ButtonDelIntermediateCulture = New System.Windows.Forms.Button()
        Me.ButtonAddIntermediateCulture = New System.Windows.Forms.Button()
        Me.ButtonGrindingWorkModifyWork = New System.Windows.Forms.Button()
        Me.ButtonGrindingWorkDelWork = New System.Windows.Forms.Button()
        Me.ButtonGrindingWorkAddWork = New System.Windows.Forms.Button()
        Me.ButtonFertilizerModify = New System.Windows.Forms.Button()
        Me.ButtonFertilizerDel = New System.Windows.Forms.Button()
        Me.ButtonFertilizerAdd = New System.Windows.Forms.Button()
        Me.ButtonSprayWorkModifyWork = New System.Windows.Forms.Button()
        Me.ButtonSprayWorkDelWork = New System.Windows.Forms.Button()
        Me.ButtonSprayWorkAddWork = New System.Windows.Forms.Button()
        Me.ButtonMecanicalWorkModifyWork = New System.Windows.Forms.Button()
        Me.ButtonMecanicalWorkDelWork = New System.Windows.Forms.Button()
        Me.ButtonMecanicalWorkAddWork = New System.Windows.Forms.Button()
        Me.ButtonHarvestModifyWork = New System.Windows.Forms.Button()
        Me.ButtonHarvestDelWork = New System.Windows.Forms.Button()
        Me.ButtonHarvestAddWork = New System.Windows.Forms.Button()
        Me.ButtonIrrigationModify = New System.Windows.Forms.Button()
        Me.ButtonIrrigationDel = New System.Windows.Forms.Button()
        Me.ButtonIrrigationAdd = New System.Windows.Forms.Button()
        Me.ButtonSpreaderWorkModifyWork = New System.Windows.Forms.Button()
        Me.ButtonSpreaderWorkDelWork = New System.Windows.Forms.Button()
        Me.ButtonSpreaderWorkAddWork = New System.Windows.Forms.Button()
        Me.ButtonSoilWorkModifyWork = New System.Windows.Forms.Button()
        Me.ButtonSoilWorkDelWork = New System.Windows.Forms.Button()
        Me.ButtonSoilWorkAddWork = New System.Windows.Forms.Button()
        Me.ButtonSemisModifyWork = New System.Windows.Forms.Button()
        Me.ButtonSemisDelWork = New System.Windows.Forms.Button()
        Me.ButtonSemisAddWork = New System.Windows.Forms.Button()
        Me.GroupBoxLegende = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBoxAdministrationFonctionnality = New System.Windows.Forms.GroupBox()
        Me.LabelAlsarenParametersVersion = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxNewParametersVersion = New System.Windows.Forms.TextBox()
        Me.TabPageWorkParameters = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.ListViewBroyage = New System.Windows.Forms.ListView()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ListViewFerlizerParameters = New System.Windows.Forms.ListView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ListViewPulverisation = New System.Windows.Forms.ListView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ListViewMecanicalWork = New System.Windows.Forms.ListView()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ListViewHarvest = New System.Windows.Forms.ListView()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ListViewIrrigation = New System.Windows.Forms.ListView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ListViewEpandage = New System.Windows.Forms.ListView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListViewSoilWorkParameters = New System.Windows.Forms.ListView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListViewSemisParameters = New System.Windows.Forms.ListView()
        Me.TabPageIntermediateCulturesParameters = New System.Windows.Forms.TabPage()
        Me.GroupBoxIFTherbicideInterculture = New System.Windows.Forms.GroupBox()
        Me.GroupBoxAddHerbicideInterculture = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDownIntermediateCultureIftCost = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxIntermediateCultureProgramTypeName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListViewIntermediateCultureWeeding = New System.Windows.Forms.ListView()
        Me.GroupBoxAddModifyIntermediateCulture = New System.Windows.Forms.GroupBox()
        Me.NumericUpDownIntermediateCultureCost = New System.Windows.Forms.NumericUpDown()
        Me.LabelIntermediateCultureNameUnit = New System.Windows.Forms.Label()
        Me.TextBoxIntermediateCUltureName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonValidateAddIntermediateCUlture = New System.Windows.Forms.Button()
        Me.ListViewIntermediateCulturesParameters = New System.Windows.Forms.ListView()
        Me.TabPageCulturesParameters = New System.Windows.Forms.TabPage()
        Me.ButtonExplanationCalculCoeffK = New System.Windows.Forms.Button()
        Me.ButtonCultureParameterAdd = New System.Windows.Forms.Button()
        Me.ButtonCultureParameterDelete = New System.Windows.Forms.Button()
        Me.ButtonCultureParameterDuplicate = New System.Windows.Forms.Button()
        Me.LabelSupprCulture = New System.Windows.Forms.Label()
        Me.DataGridViewCulturesParameters = New System.Windows.Forms.DataGridView()
        Me.TabControlParameters = New System.Windows.Forms.TabControl()
        Me.SaveFileDialogExcel = New System.Windows.Forms.SaveFileDialog()
        Me.groupBoxImportExcelFile.SuspendLayout()
        Me.GroupBoxLegende.SuspendLayout()
        Me.GroupBoxAdministrationFonctionnality.SuspendLayout()
        Me.TabPageWorkParameters.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageIntermediateCulturesParameters.SuspendLayout()
        Me.GroupBoxIFTherbicideInterculture.SuspendLayout()
        Me.GroupBoxAddHerbicideInterculture.SuspendLayout()
        CType(Me.NumericUpDownIntermediateCultureIftCost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAddModifyIntermediateCulture.SuspendLayout()
        CType(Me.NumericUpDownIntermediateCultureCost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCulturesParameters.SuspendLayout()
        CType(Me.DataGridViewCulturesParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlParameters.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupBoxImportExcelFile
        '
        Me.groupBoxImportExcelFile.Controls.Add(Me.textBoxPreviousNextExcelFilePath)
        Me.groupBoxImportExcelFile.Controls.Add(Me.buttonExcelChoice)
        Me.groupBoxImportExcelFile.Location = New System.Drawing.Point(6, 128)
        Me.groupBoxImportExcelFile.Name = "groupBoxImportExcelFile"
        Me.groupBoxImportExcelFile.Size = New System.Drawing.Size(179, 172)
        Me.groupBoxImportExcelFile.TabIndex = 13
        Me.groupBoxImportExcelFile.TabStop = False
        Me.groupBoxImportExcelFile.Text = "Importer le fichier Excel formalisé contenant les paramètres des cultures (afin d" & _
    "e réinitialiser les valeurs) :"
        Me.groupBoxImportExcelFile.Visible = False
        '
        'textBoxPreviousNextExcelFilePath
        '
        Me.textBoxPreviousNextExcelFilePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textBoxPreviousNextExcelFilePath.Location = New System.Drawing.Point(25, 57)
        Me.textBoxPreviousNextExcelFilePath.Name = "textBoxPreviousNextExcelFilePath"
        Me.textBoxPreviousNextExcelFilePath.ReadOnly = True
        Me.textBoxPreviousNextExcelFilePath.Size = New System.Drawing.Size(126, 20)
        Me.textBoxPreviousNextExcelFilePath.TabIndex = 9
        '
        'buttonExcelChoice
        '
        Me.buttonExcelChoice.Location = New System.Drawing.Point(25, 80)
        Me.buttonExcelChoice.Margin = New System.Windows.Forms.Padding(0)
        Me.buttonExcelChoice.Name = "buttonExcelChoice"
        Me.buttonExcelChoice.Size = New System.Drawing.Size(125, 50)
        Me.buttonExcelChoice.TabIndex = 8
        Me.buttonExcelChoice.Text = "réinitialiser les paramètres"
        Me.buttonExcelChoice.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'TimerRefreshButton
        '
        Me.TimerRefreshButton.Enabled = True
        '
        'ToolTiptiptool
        '
        Me.ToolTiptiptool.AutoPopDelay = 50000
        Me.ToolTiptiptool.InitialDelay = 500
        Me.ToolTiptiptool.ReshowDelay = 2000
        '
        'ButtonExportParameterFile
        '
        Me.ButtonExportParameterFile.Image = My.Resources.Resources.export
        Me.ButtonExportParameterFile.Location = New System.Drawing.Point(766, 90)
        Me.ButtonExportParameterFile.Name = "ButtonExportParameterFile"
        Me.ButtonExportParameterFile.Size = New System.Drawing.Size(32, 32)
        Me.ButtonExportParameterFile.TabIndex = 49
        Me.ToolTiptiptool.SetToolTip(Me.ButtonExportParameterFile, "Exporter les paramètres sous un format spécifique (.sp)")
        Me.ButtonExportParameterFile.UseVisualStyleBackColor = True
        '
        'ButtonExportParameterToExcel
        '
        Me.ButtonExportParameterToExcel.Image = My.Resources.Resources.gnome_mime_application_vnd_oasis_opendocument_chart
        Me.ButtonExportParameterToExcel.Location = New System.Drawing.Point(809, 90)
        Me.ButtonExportParameterToExcel.Name = "ButtonExportParameterToExcel"
        Me.ButtonExportParameterToExcel.Size = New System.Drawing.Size(32, 32)
        Me.ButtonExportParameterToExcel.TabIndex = 48
        Me.ToolTiptiptool.SetToolTip(Me.ButtonExportParameterToExcel, "Exporter au format Excel")
        Me.ButtonExportParameterToExcel.UseVisualStyleBackColor = True
        '
        'ButtonSaveAdministrateur
        '
        Me.ButtonSaveAdministrateur.Image = CType(resources.GetObject("ButtonSaveAdministrateur.Image"), System.Drawing.Image)
        Me.ButtonSaveAdministrateur.Location = New System.Drawing.Point(261, 41)
        Me.ButtonSaveAdministrateur.Name = "ButtonSaveAdministrateur"
        Me.ButtonSaveAdministrateur.Size = New System.Drawing.Size(35, 35)
        Me.ButtonSaveAdministrateur.TabIndex = 45
        Me.ButtonSaveAdministrateur.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSaveAdministrateur, "Enregistrer les modifications et certifier les valeurs (uniquement disponible pou" & _
        "r l'administrateur)")
        Me.ButtonSaveAdministrateur.UseVisualStyleBackColor = True
        '
        'ButtonImportParametersFile
        '
        Me.ButtonImportParametersFile.Image = My.Resources.Resources.import2
        Me.ButtonImportParametersFile.Location = New System.Drawing.Point(729, 90)
        Me.ButtonImportParametersFile.Name = "ButtonImportParametersFile"
        Me.ButtonImportParametersFile.Size = New System.Drawing.Size(32, 32)
        Me.ButtonImportParametersFile.TabIndex = 46
        Me.ToolTiptiptool.SetToolTip(Me.ButtonImportParametersFile, "Importer un fichier de paramétrage fournis par l'administrateur afin de mettre à " & _
        "jour les paramétres certifiés")
        Me.ButtonImportParametersFile.UseVisualStyleBackColor = True
        '
        'ButtonParametersSourcesVisualisation
        '
        Me.ButtonParametersSourcesVisualisation.Image = My.Resources.Resources.gnome_settings_accessibility_technologies
        Me.ButtonParametersSourcesVisualisation.Location = New System.Drawing.Point(693, 90)
        Me.ButtonParametersSourcesVisualisation.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonParametersSourcesVisualisation.Name = "ButtonParametersSourcesVisualisation"
        Me.ButtonParametersSourcesVisualisation.Size = New System.Drawing.Size(32, 32)
        Me.ButtonParametersSourcesVisualisation.TabIndex = 17
        Me.ToolTiptiptool.SetToolTip(Me.ButtonParametersSourcesVisualisation, "Consulter le document contenant les sources bibliographiques utilisées pour défin" & _
        "ir le paramétrage")
        Me.ButtonParametersSourcesVisualisation.UseVisualStyleBackColor = True
        '
        'ButtonSaveParameters
        '
        Me.ButtonSaveParameters.Image = CType(resources.GetObject("ButtonSaveParameters.Image"), System.Drawing.Image)
        Me.ButtonSaveParameters.Location = New System.Drawing.Point(845, 90)
        Me.ButtonSaveParameters.Name = "ButtonSaveParameters"
        Me.ButtonSaveParameters.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSaveParameters.TabIndex = 16
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSaveParameters, "Enregistrer les modifications")
        Me.ButtonSaveParameters.UseVisualStyleBackColor = True
        '
        'ButtonAddHerbicides
        '
        Me.ButtonAddHerbicides.Image = My.Resources.Resources.add
        Me.ButtonAddHerbicides.Location = New System.Drawing.Point(63, 99)
        Me.ButtonAddHerbicides.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonAddHerbicides.Name = "ButtonAddHerbicides"
        Me.ButtonAddHerbicides.Size = New System.Drawing.Size(132, 32)
        Me.ButtonAddHerbicides.TabIndex = 13
        Me.ButtonAddHerbicides.Text = "Ajouter"
        Me.ButtonAddHerbicides.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTiptiptool.SetToolTip(Me.ButtonAddHerbicides, "Ajouter une nouvelle culture intermédiaire")
        Me.ButtonAddHerbicides.UseVisualStyleBackColor = True
        '
        'ButtonOrganizeNameDown
        '
        Me.ButtonOrganizeNameDown.Image = My.Resources.Resources.emblem_cvs_modified
        Me.ButtonOrganizeNameDown.Location = New System.Drawing.Point(338, 197)
        Me.ButtonOrganizeNameDown.Name = "ButtonOrganizeNameDown"
        Me.ButtonOrganizeNameDown.Size = New System.Drawing.Size(32, 32)
        Me.ButtonOrganizeNameDown.TabIndex = 17
        Me.ToolTiptiptool.SetToolTip(Me.ButtonOrganizeNameDown, "Descendre la culture intermédiaire")
        Me.ButtonOrganizeNameDown.UseVisualStyleBackColor = True
        '
        'ButtonOrganizeNameUp
        '
        Me.ButtonOrganizeNameUp.Image = My.Resources.Resources.emblem_cvs_modified_haut
        Me.ButtonOrganizeNameUp.Location = New System.Drawing.Point(338, 159)
        Me.ButtonOrganizeNameUp.Name = "ButtonOrganizeNameUp"
        Me.ButtonOrganizeNameUp.Size = New System.Drawing.Size(32, 32)
        Me.ButtonOrganizeNameUp.TabIndex = 16
        Me.ToolTiptiptool.SetToolTip(Me.ButtonOrganizeNameUp, "Remonter la culture intermédiaire")
        Me.ButtonOrganizeNameUp.UseVisualStyleBackColor = True
        '
        'ButtonModifyIntermediateCulture
        '
        Me.ButtonModifyIntermediateCulture.Image = My.Resources.Resources.modify
        Me.ButtonModifyIntermediateCulture.Location = New System.Drawing.Point(338, 41)
        Me.ButtonModifyIntermediateCulture.Name = "ButtonModifyIntermediateCulture"
        Me.ButtonModifyIntermediateCulture.Size = New System.Drawing.Size(32, 32)
        Me.ButtonModifyIntermediateCulture.TabIndex = 15
        Me.ToolTiptiptool.SetToolTip(Me.ButtonModifyIntermediateCulture, "Modifier les valeurs")
        Me.ButtonModifyIntermediateCulture.UseVisualStyleBackColor = True
        '
        'ButtonDelIntermediateCulture
        '
        Me.ButtonDelIntermediateCulture.Image = My.Resources.Resources.del
        Me.ButtonDelIntermediateCulture.Location = New System.Drawing.Point(338, 79)
        Me.ButtonDelIntermediateCulture.Name = "ButtonDelIntermediateCulture"
        Me.ButtonDelIntermediateCulture.Size = New System.Drawing.Size(32, 32)
        Me.ButtonDelIntermediateCulture.TabIndex = 13
        Me.ToolTiptiptool.SetToolTip(Me.ButtonDelIntermediateCulture, "Supprimer la culture intermédiaire  des paramètres de l'utilisateur en cours (lig" & _
        "ne sélectionnée)")
        Me.ButtonDelIntermediateCulture.UseVisualStyleBackColor = True
        '
        'ButtonAddIntermediateCulture
        '
        Me.ButtonAddIntermediateCulture.Image = My.Resources.Resources.add
        Me.ButtonAddIntermediateCulture.Location = New System.Drawing.Point(338, 6)
        Me.ButtonAddIntermediateCulture.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonAddIntermediateCulture.Name = "ButtonAddIntermediateCulture"
        Me.ButtonAddIntermediateCulture.Size = New System.Drawing.Size(32, 32)
        Me.ButtonAddIntermediateCulture.TabIndex = 12
        Me.ToolTiptiptool.SetToolTip(Me.ButtonAddIntermediateCulture, "Ajouter une nouvelle culture intermédiaire")
        Me.ButtonAddIntermediateCulture.UseVisualStyleBackColor = True
        '
        'ButtonGrindingWorkModifyWork
        '
        Me.ButtonGrindingWorkModifyWork.Image = CType(resources.GetObject("ButtonGrindingWorkModifyWork.Image"), System.Drawing.Image)
        Me.ButtonGrindingWorkModifyWork.Location = New System.Drawing.Point(539, 41)
        Me.ButtonGrindingWorkModifyWork.Name = "ButtonGrindingWorkModifyWork"
        Me.ButtonGrindingWorkModifyWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonGrindingWorkModifyWork.TabIndex = 24
        Me.ToolTiptiptool.SetToolTip(Me.ButtonGrindingWorkModifyWork, "Modifier les valeurs")
        Me.ButtonGrindingWorkModifyWork.UseVisualStyleBackColor = True
        '
        'ButtonGrindingWorkDelWork
        '
        Me.ButtonGrindingWorkDelWork.Image = CType(resources.GetObject("ButtonGrindingWorkDelWork.Image"), System.Drawing.Image)
        Me.ButtonGrindingWorkDelWork.Location = New System.Drawing.Point(539, 73)
        Me.ButtonGrindingWorkDelWork.Name = "ButtonGrindingWorkDelWork"
        Me.ButtonGrindingWorkDelWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonGrindingWorkDelWork.TabIndex = 23
        Me.ToolTiptiptool.SetToolTip(Me.ButtonGrindingWorkDelWork, "Supprimer le matériel de semis sélectionné des paramètres de l'utilisateur")
        Me.ButtonGrindingWorkDelWork.UseVisualStyleBackColor = True
        Me.ButtonGrindingWorkDelWork.Visible = False
        '
        'ButtonGrindingWorkAddWork
        '
        Me.ButtonGrindingWorkAddWork.Image = CType(resources.GetObject("ButtonGrindingWorkAddWork.Image"), System.Drawing.Image)
        Me.ButtonGrindingWorkAddWork.Location = New System.Drawing.Point(539, 9)
        Me.ButtonGrindingWorkAddWork.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonGrindingWorkAddWork.Name = "ButtonGrindingWorkAddWork"
        Me.ButtonGrindingWorkAddWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonGrindingWorkAddWork.TabIndex = 22
        Me.ToolTiptiptool.SetToolTip(Me.ButtonGrindingWorkAddWork, "Ajouter un nouveau matériel")
        Me.ButtonGrindingWorkAddWork.UseVisualStyleBackColor = True
        Me.ButtonGrindingWorkAddWork.Visible = False
        '
        'ButtonFertilizerModify
        '
        Me.ButtonFertilizerModify.Image = CType(resources.GetObject("ButtonFertilizerModify.Image"), System.Drawing.Image)
        Me.ButtonFertilizerModify.Location = New System.Drawing.Point(539, 40)
        Me.ButtonFertilizerModify.Name = "ButtonFertilizerModify"
        Me.ButtonFertilizerModify.Size = New System.Drawing.Size(32, 32)
        Me.ButtonFertilizerModify.TabIndex = 27
        Me.ToolTiptiptool.SetToolTip(Me.ButtonFertilizerModify, "Modifier les valeurs")
        Me.ButtonFertilizerModify.UseVisualStyleBackColor = True
        '
        'ButtonFertilizerDel
        '
        Me.ButtonFertilizerDel.Image = CType(resources.GetObject("ButtonFertilizerDel.Image"), System.Drawing.Image)
        Me.ButtonFertilizerDel.Location = New System.Drawing.Point(539, 72)
        Me.ButtonFertilizerDel.Name = "ButtonFertilizerDel"
        Me.ButtonFertilizerDel.Size = New System.Drawing.Size(32, 32)
        Me.ButtonFertilizerDel.TabIndex = 26
        Me.ToolTiptiptool.SetToolTip(Me.ButtonFertilizerDel, "Supprimer le matériel de semis sélectionné des paramètres de l'utilisateur")
        Me.ButtonFertilizerDel.UseVisualStyleBackColor = True
        Me.ButtonFertilizerDel.Visible = False
        '
        'ButtonFertilizerAdd
        '
        Me.ButtonFertilizerAdd.Image = CType(resources.GetObject("ButtonFertilizerAdd.Image"), System.Drawing.Image)
        Me.ButtonFertilizerAdd.Location = New System.Drawing.Point(539, 8)
        Me.ButtonFertilizerAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonFertilizerAdd.Name = "ButtonFertilizerAdd"
        Me.ButtonFertilizerAdd.Size = New System.Drawing.Size(32, 32)
        Me.ButtonFertilizerAdd.TabIndex = 25
        Me.ToolTiptiptool.SetToolTip(Me.ButtonFertilizerAdd, "Ajouter un nouveau matériel")
        Me.ButtonFertilizerAdd.UseVisualStyleBackColor = True
        Me.ButtonFertilizerAdd.Visible = False
        '
        'ButtonSprayWorkModifyWork
        '
        Me.ButtonSprayWorkModifyWork.Image = CType(resources.GetObject("ButtonSprayWorkModifyWork.Image"), System.Drawing.Image)
        Me.ButtonSprayWorkModifyWork.Location = New System.Drawing.Point(539, 41)
        Me.ButtonSprayWorkModifyWork.Name = "ButtonSprayWorkModifyWork"
        Me.ButtonSprayWorkModifyWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSprayWorkModifyWork.TabIndex = 24
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSprayWorkModifyWork, "Modifier les valeurs")
        Me.ButtonSprayWorkModifyWork.UseVisualStyleBackColor = True
        '
        'ButtonSprayWorkDelWork
        '
        Me.ButtonSprayWorkDelWork.Image = CType(resources.GetObject("ButtonSprayWorkDelWork.Image"), System.Drawing.Image)
        Me.ButtonSprayWorkDelWork.Location = New System.Drawing.Point(539, 73)
        Me.ButtonSprayWorkDelWork.Name = "ButtonSprayWorkDelWork"
        Me.ButtonSprayWorkDelWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSprayWorkDelWork.TabIndex = 23
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSprayWorkDelWork, "Supprimer le matériel de semis sélectionné des paramètres de l'utilisateur")
        Me.ButtonSprayWorkDelWork.UseVisualStyleBackColor = True
        Me.ButtonSprayWorkDelWork.Visible = False
        '
        'ButtonSprayWorkAddWork
        '
        Me.ButtonSprayWorkAddWork.Image = CType(resources.GetObject("ButtonSprayWorkAddWork.Image"), System.Drawing.Image)
        Me.ButtonSprayWorkAddWork.Location = New System.Drawing.Point(539, 9)
        Me.ButtonSprayWorkAddWork.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonSprayWorkAddWork.Name = "ButtonSprayWorkAddWork"
        Me.ButtonSprayWorkAddWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSprayWorkAddWork.TabIndex = 22
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSprayWorkAddWork, "Ajouter un nouveau matériel")
        Me.ButtonSprayWorkAddWork.UseVisualStyleBackColor = True
        Me.ButtonSprayWorkAddWork.Visible = False
        '
        'ButtonMecanicalWorkModifyWork
        '
        Me.ButtonMecanicalWorkModifyWork.Image = CType(resources.GetObject("ButtonMecanicalWorkModifyWork.Image"), System.Drawing.Image)
        Me.ButtonMecanicalWorkModifyWork.Location = New System.Drawing.Point(539, 44)
        Me.ButtonMecanicalWorkModifyWork.Name = "ButtonMecanicalWorkModifyWork"
        Me.ButtonMecanicalWorkModifyWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonMecanicalWorkModifyWork.TabIndex = 24
        Me.ToolTiptiptool.SetToolTip(Me.ButtonMecanicalWorkModifyWork, "Modifier les valeurs")
        Me.ButtonMecanicalWorkModifyWork.UseVisualStyleBackColor = True
        '
        'ButtonMecanicalWorkDelWork
        '
        Me.ButtonMecanicalWorkDelWork.Image = CType(resources.GetObject("ButtonMecanicalWorkDelWork.Image"), System.Drawing.Image)
        Me.ButtonMecanicalWorkDelWork.Location = New System.Drawing.Point(539, 76)
        Me.ButtonMecanicalWorkDelWork.Name = "ButtonMecanicalWorkDelWork"
        Me.ButtonMecanicalWorkDelWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonMecanicalWorkDelWork.TabIndex = 23
        Me.ToolTiptiptool.SetToolTip(Me.ButtonMecanicalWorkDelWork, "Supprimer le matériel de semis sélectionné des paramètres de l'utilisateur")
        Me.ButtonMecanicalWorkDelWork.UseVisualStyleBackColor = True
        Me.ButtonMecanicalWorkDelWork.Visible = False
        '
        'ButtonMecanicalWorkAddWork
        '
        Me.ButtonMecanicalWorkAddWork.Image = CType(resources.GetObject("ButtonMecanicalWorkAddWork.Image"), System.Drawing.Image)
        Me.ButtonMecanicalWorkAddWork.Location = New System.Drawing.Point(539, 12)
        Me.ButtonMecanicalWorkAddWork.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonMecanicalWorkAddWork.Name = "ButtonMecanicalWorkAddWork"
        Me.ButtonMecanicalWorkAddWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonMecanicalWorkAddWork.TabIndex = 22
        Me.ToolTiptiptool.SetToolTip(Me.ButtonMecanicalWorkAddWork, "Ajouter un nouveau matériel")
        Me.ButtonMecanicalWorkAddWork.UseVisualStyleBackColor = True
        Me.ButtonMecanicalWorkAddWork.Visible = False
        '
        'ButtonHarvestModifyWork
        '
        Me.ButtonHarvestModifyWork.Image = CType(resources.GetObject("ButtonHarvestModifyWork.Image"), System.Drawing.Image)
        Me.ButtonHarvestModifyWork.Location = New System.Drawing.Point(539, 49)
        Me.ButtonHarvestModifyWork.Name = "ButtonHarvestModifyWork"
        Me.ButtonHarvestModifyWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonHarvestModifyWork.TabIndex = 18
        Me.ToolTiptiptool.SetToolTip(Me.ButtonHarvestModifyWork, "Modifier les valeurs")
        Me.ButtonHarvestModifyWork.UseVisualStyleBackColor = True
        '
        'ButtonHarvestDelWork
        '
        Me.ButtonHarvestDelWork.Image = CType(resources.GetObject("ButtonHarvestDelWork.Image"), System.Drawing.Image)
        Me.ButtonHarvestDelWork.Location = New System.Drawing.Point(539, 81)
        Me.ButtonHarvestDelWork.Name = "ButtonHarvestDelWork"
        Me.ButtonHarvestDelWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonHarvestDelWork.TabIndex = 17
        Me.ToolTiptiptool.SetToolTip(Me.ButtonHarvestDelWork, "Supprimer le matériel de récolte sélectionné des paramètres de l'utilisateur")
        Me.ButtonHarvestDelWork.UseVisualStyleBackColor = True
        '
        'ButtonHarvestAddWork
        '
        Me.ButtonHarvestAddWork.Image = CType(resources.GetObject("ButtonHarvestAddWork.Image"), System.Drawing.Image)
        Me.ButtonHarvestAddWork.Location = New System.Drawing.Point(539, 17)
        Me.ButtonHarvestAddWork.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonHarvestAddWork.Name = "ButtonHarvestAddWork"
        Me.ButtonHarvestAddWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonHarvestAddWork.TabIndex = 16
        Me.ToolTiptiptool.SetToolTip(Me.ButtonHarvestAddWork, "Ajouter un nouveau matériel")
        Me.ButtonHarvestAddWork.UseVisualStyleBackColor = True
        '
        'ButtonIrrigationModify
        '
        Me.ButtonIrrigationModify.Image = CType(resources.GetObject("ButtonIrrigationModify.Image"), System.Drawing.Image)
        Me.ButtonIrrigationModify.Location = New System.Drawing.Point(539, 40)
        Me.ButtonIrrigationModify.Name = "ButtonIrrigationModify"
        Me.ButtonIrrigationModify.Size = New System.Drawing.Size(32, 32)
        Me.ButtonIrrigationModify.TabIndex = 27
        Me.ToolTiptiptool.SetToolTip(Me.ButtonIrrigationModify, "Modifier les valeurs")
        Me.ButtonIrrigationModify.UseVisualStyleBackColor = True
        '
        'ButtonIrrigationDel
        '
        Me.ButtonIrrigationDel.Image = CType(resources.GetObject("ButtonIrrigationDel.Image"), System.Drawing.Image)
        Me.ButtonIrrigationDel.Location = New System.Drawing.Point(539, 72)
        Me.ButtonIrrigationDel.Name = "ButtonIrrigationDel"
        Me.ButtonIrrigationDel.Size = New System.Drawing.Size(32, 32)
        Me.ButtonIrrigationDel.TabIndex = 26
        Me.ToolTiptiptool.SetToolTip(Me.ButtonIrrigationDel, "Supprimer le matériel de semis sélectionné des paramètres de l'utilisateur")
        Me.ButtonIrrigationDel.UseVisualStyleBackColor = True
        Me.ButtonIrrigationDel.Visible = False
        '
        'ButtonIrrigationAdd
        '
        Me.ButtonIrrigationAdd.Image = CType(resources.GetObject("ButtonIrrigationAdd.Image"), System.Drawing.Image)
        Me.ButtonIrrigationAdd.Location = New System.Drawing.Point(539, 8)
        Me.ButtonIrrigationAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonIrrigationAdd.Name = "ButtonIrrigationAdd"
        Me.ButtonIrrigationAdd.Size = New System.Drawing.Size(32, 32)
        Me.ButtonIrrigationAdd.TabIndex = 25
        Me.ToolTiptiptool.SetToolTip(Me.ButtonIrrigationAdd, "Ajouter un nouveau matériel")
        Me.ButtonIrrigationAdd.UseVisualStyleBackColor = True
        Me.ButtonIrrigationAdd.Visible = False
        '
        'ButtonSpreaderWorkModifyWork
        '
        Me.ButtonSpreaderWorkModifyWork.Image = CType(resources.GetObject("ButtonSpreaderWorkModifyWork.Image"), System.Drawing.Image)
        Me.ButtonSpreaderWorkModifyWork.Location = New System.Drawing.Point(539, 40)
        Me.ButtonSpreaderWorkModifyWork.Name = "ButtonSpreaderWorkModifyWork"
        Me.ButtonSpreaderWorkModifyWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSpreaderWorkModifyWork.TabIndex = 27
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSpreaderWorkModifyWork, "Modifier les valeurs")
        Me.ButtonSpreaderWorkModifyWork.UseVisualStyleBackColor = True
        '
        'ButtonSpreaderWorkDelWork
        '
        Me.ButtonSpreaderWorkDelWork.Image = CType(resources.GetObject("ButtonSpreaderWorkDelWork.Image"), System.Drawing.Image)
        Me.ButtonSpreaderWorkDelWork.Location = New System.Drawing.Point(539, 72)
        Me.ButtonSpreaderWorkDelWork.Name = "ButtonSpreaderWorkDelWork"
        Me.ButtonSpreaderWorkDelWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSpreaderWorkDelWork.TabIndex = 26
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSpreaderWorkDelWork, "Supprimer le matériel de semis sélectionné des paramètres de l'utilisateur")
        Me.ButtonSpreaderWorkDelWork.UseVisualStyleBackColor = True
        Me.ButtonSpreaderWorkDelWork.Visible = False
        '
        'ButtonSpreaderWorkAddWork
        '
        Me.ButtonSpreaderWorkAddWork.Image = CType(resources.GetObject("ButtonSpreaderWorkAddWork.Image"), System.Drawing.Image)
        Me.ButtonSpreaderWorkAddWork.Location = New System.Drawing.Point(539, 8)
        Me.ButtonSpreaderWorkAddWork.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonSpreaderWorkAddWork.Name = "ButtonSpreaderWorkAddWork"
        Me.ButtonSpreaderWorkAddWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSpreaderWorkAddWork.TabIndex = 25
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSpreaderWorkAddWork, "Ajouter un nouveau matériel")
        Me.ButtonSpreaderWorkAddWork.UseVisualStyleBackColor = True
        Me.ButtonSpreaderWorkAddWork.Visible = False
        '
        'ButtonSoilWorkModifyWork
        '
        Me.ButtonSoilWorkModifyWork.Image = CType(resources.GetObject("ButtonSoilWorkModifyWork.Image"), System.Drawing.Image)
        Me.ButtonSoilWorkModifyWork.Location = New System.Drawing.Point(539, 43)
        Me.ButtonSoilWorkModifyWork.Name = "ButtonSoilWorkModifyWork"
        Me.ButtonSoilWorkModifyWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSoilWorkModifyWork.TabIndex = 24
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSoilWorkModifyWork, "Modifier les valeurs")
        Me.ButtonSoilWorkModifyWork.UseVisualStyleBackColor = True
        '
        'ButtonSoilWorkDelWork
        '
        Me.ButtonSoilWorkDelWork.Image = CType(resources.GetObject("ButtonSoilWorkDelWork.Image"), System.Drawing.Image)
        Me.ButtonSoilWorkDelWork.Location = New System.Drawing.Point(539, 75)
        Me.ButtonSoilWorkDelWork.Name = "ButtonSoilWorkDelWork"
        Me.ButtonSoilWorkDelWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSoilWorkDelWork.TabIndex = 23
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSoilWorkDelWork, "Supprimer le matériel de semis sélectionné des paramètres de l'utilisateur")
        Me.ButtonSoilWorkDelWork.UseVisualStyleBackColor = True
        Me.ButtonSoilWorkDelWork.Visible = False
        '
        'ButtonSoilWorkAddWork
        '
        Me.ButtonSoilWorkAddWork.Image = CType(resources.GetObject("ButtonSoilWorkAddWork.Image"), System.Drawing.Image)
        Me.ButtonSoilWorkAddWork.Location = New System.Drawing.Point(539, 11)
        Me.ButtonSoilWorkAddWork.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonSoilWorkAddWork.Name = "ButtonSoilWorkAddWork"
        Me.ButtonSoilWorkAddWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSoilWorkAddWork.TabIndex = 22
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSoilWorkAddWork, "Ajouter un nouveau matériel")
        Me.ButtonSoilWorkAddWork.UseVisualStyleBackColor = True
        Me.ButtonSoilWorkAddWork.Visible = False
        '
        'ButtonSemisModifyWork
        '
        Me.ButtonSemisModifyWork.Image = CType(resources.GetObject("ButtonSemisModifyWork.Image"), System.Drawing.Image)
        Me.ButtonSemisModifyWork.Location = New System.Drawing.Point(539, 52)
        Me.ButtonSemisModifyWork.Name = "ButtonSemisModifyWork"
        Me.ButtonSemisModifyWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSemisModifyWork.TabIndex = 21
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSemisModifyWork, "Modifier les valeurs")
        Me.ButtonSemisModifyWork.UseVisualStyleBackColor = True
        '
        'ButtonSemisDelWork
        '
        Me.ButtonSemisDelWork.Image = CType(resources.GetObject("ButtonSemisDelWork.Image"), System.Drawing.Image)
        Me.ButtonSemisDelWork.Location = New System.Drawing.Point(539, 84)
        Me.ButtonSemisDelWork.Name = "ButtonSemisDelWork"
        Me.ButtonSemisDelWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSemisDelWork.TabIndex = 20
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSemisDelWork, "Supprimer le matériel de semis sélectionné des paramètres de l'utilisateur")
        Me.ButtonSemisDelWork.UseVisualStyleBackColor = True
        '
        'ButtonSemisAddWork
        '
        Me.ButtonSemisAddWork.Image = CType(resources.GetObject("ButtonSemisAddWork.Image"), System.Drawing.Image)
        Me.ButtonSemisAddWork.Location = New System.Drawing.Point(539, 20)
        Me.ButtonSemisAddWork.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonSemisAddWork.Name = "ButtonSemisAddWork"
        Me.ButtonSemisAddWork.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSemisAddWork.TabIndex = 19
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSemisAddWork, "Ajouter un nouveau matériel")
        Me.ButtonSemisAddWork.UseVisualStyleBackColor = True
        '
        'GroupBoxLegende
        '
        Me.GroupBoxLegende.Controls.Add(Me.Button1)
        Me.GroupBoxLegende.Controls.Add(Me.Label6)
        Me.GroupBoxLegende.Controls.Add(Me.Label5)
        Me.GroupBoxLegende.Controls.Add(Me.Label58)
        Me.GroupBoxLegende.Controls.Add(Me.Label59)
        Me.GroupBoxLegende.Controls.Add(Me.Label60)
        Me.GroupBoxLegende.Controls.Add(Me.Panel3)
        Me.GroupBoxLegende.Controls.Add(Me.Panel1)
        Me.GroupBoxLegende.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxLegende.Location = New System.Drawing.Point(242, 2)
        Me.GroupBoxLegende.Name = "GroupBoxLegende"
        Me.GroupBoxLegende.Size = New System.Drawing.Size(445, 100)
        Me.GroupBoxLegende.TabIndex = 44
        Me.GroupBoxLegende.TabStop = False
        Me.GroupBoxLegende.Text = "Légende :"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(336, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 34)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Rafraichir coeff K"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(87, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Variable non renseignée"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(46, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "NR :"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(17, 62)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(290, 12)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = "(utilisée dans un système de culture, l'évaluation ne sera pas certifiée)"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(87, 44)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(169, 13)
        Me.Label59.TabIndex = 4
        Me.Label59.Text = "Donnée renseignée par l'utilisateur"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(87, 22)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(210, 13)
        Me.Label60.TabIndex = 3
        Me.Label60.Text = "Donnée validée par l'TALBEZO (non modifiable)"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel3.Location = New System.Drawing.Point(52, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(20, 20)
        Me.Panel3.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightCoral
        Me.Panel1.Location = New System.Drawing.Point(52, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(20, 20)
        Me.Panel1.TabIndex = 0
        '
        'GroupBoxAdministrationFonctionnality
        '
        Me.GroupBoxAdministrationFonctionnality.Controls.Add(Me.LabelAlsarenParametersVersion)
        Me.GroupBoxAdministrationFonctionnality.Controls.Add(Me.Label9)
        Me.GroupBoxAdministrationFonctionnality.Controls.Add(Me.Label8)
        Me.GroupBoxAdministrationFonctionnality.Controls.Add(Me.TextBoxNewParametersVersion)
        Me.GroupBoxAdministrationFonctionnality.Controls.Add(Me.ButtonSaveAdministrateur)
        Me.GroupBoxAdministrationFonctionnality.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAdministrationFonctionnality.Location = New System.Drawing.Point(693, 2)
        Me.GroupBoxAdministrationFonctionnality.Name = "GroupBoxAdministrationFonctionnality"
        Me.GroupBoxAdministrationFonctionnality.Size = New System.Drawing.Size(309, 83)
        Me.GroupBoxAdministrationFonctionnality.TabIndex = 47
        Me.GroupBoxAdministrationFonctionnality.TabStop = False
        Me.GroupBoxAdministrationFonctionnality.Text = "Fonctionnalités administrateur(Enregistre les paramètres actuels dans le fichier S" & _
    "tephyParameters.sp, Vous pouvez ensuite le transmettre aux utilisateurs)"
        Me.GroupBoxAdministrationFonctionnality.Visible = False
        '
        'LabelAlsarenParametersVersion
        '
        Me.LabelAlsarenParametersVersion.AutoSize = True
        Me.LabelAlsarenParametersVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlsarenParametersVersion.Location = New System.Drawing.Point(112, 43)
        Me.LabelAlsarenParametersVersion.Name = "LabelAlsarenParametersVersion"
        Me.LabelAlsarenParametersVersion.Size = New System.Drawing.Size(48, 13)
        Me.LabelAlsarenParametersVersion.TabIndex = 50
        Me.LabelAlsarenParametersVersion.Text = "version"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "Version actuelle :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 13)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Nouvelle version :"
        '
        'TextBoxNewParametersVersion
        '
        Me.TextBoxNewParametersVersion.Location = New System.Drawing.Point(115, 60)
        Me.TextBoxNewParametersVersion.Name = "TextBoxNewParametersVersion"
        Me.TextBoxNewParametersVersion.Size = New System.Drawing.Size(107, 18)
        Me.TextBoxNewParametersVersion.TabIndex = 47
        '
        'TabPageWorkParameters
        '
        Me.TabPageWorkParameters.AutoScroll = True
        Me.TabPageWorkParameters.Controls.Add(Me.GroupBox9)
        Me.TabPageWorkParameters.Controls.Add(Me.GroupBox6)
        Me.TabPageWorkParameters.Controls.Add(Me.GroupBox5)
        Me.TabPageWorkParameters.Controls.Add(Me.GroupBox3)
        Me.TabPageWorkParameters.Controls.Add(Me.GroupBox7)
        Me.TabPageWorkParameters.Controls.Add(Me.GroupBox8)
        Me.TabPageWorkParameters.Controls.Add(Me.GroupBox4)
        Me.TabPageWorkParameters.Controls.Add(Me.GroupBox2)
        Me.TabPageWorkParameters.Controls.Add(Me.GroupBox1)
        Me.TabPageWorkParameters.Location = New System.Drawing.Point(4, 22)
        Me.TabPageWorkParameters.Name = "TabPageWorkParameters"
        Me.TabPageWorkParameters.Size = New System.Drawing.Size(630, 440)
        Me.TabPageWorkParameters.TabIndex = 2
        Me.TabPageWorkParameters.Text = "Paramètres des travaux"
        Me.TabPageWorkParameters.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.ButtonGrindingWorkModifyWork)
        Me.GroupBox9.Controls.Add(Me.ButtonGrindingWorkDelWork)
        Me.GroupBox9.Controls.Add(Me.ButtonGrindingWorkAddWork)
        Me.GroupBox9.Controls.Add(Me.ListViewBroyage)
        Me.GroupBox9.Location = New System.Drawing.Point(9, 750)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(582, 107)
        Me.GroupBox9.TabIndex = 8
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Broyage :"
        '
        'ListViewBroyage
        '
        Me.ListViewBroyage.FullRowSelect = True
        Me.ListViewBroyage.Location = New System.Drawing.Point(19, 19)
        Me.ListViewBroyage.MultiSelect = False
        Me.ListViewBroyage.Name = "ListViewBroyage"
        Me.ListViewBroyage.Size = New System.Drawing.Size(514, 80)
        Me.ListViewBroyage.TabIndex = 1
        Me.ListViewBroyage.UseCompatibleStateImageBehavior = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ButtonFertilizerModify)
        Me.GroupBox6.Controls.Add(Me.ButtonFertilizerDel)
        Me.GroupBox6.Controls.Add(Me.ButtonFertilizerAdd)
        Me.GroupBox6.Controls.Add(Me.ListViewFerlizerParameters)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 965)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(582, 107)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Fertilisation :"
        '
        'ListViewFerlizerParameters
        '
        Me.ListViewFerlizerParameters.FullRowSelect = True
        Me.ListViewFerlizerParameters.Location = New System.Drawing.Point(19, 19)
        Me.ListViewFerlizerParameters.MultiSelect = False
        Me.ListViewFerlizerParameters.Name = "ListViewFerlizerParameters"
        Me.ListViewFerlizerParameters.Size = New System.Drawing.Size(514, 80)
        Me.ListViewFerlizerParameters.TabIndex = 1
        Me.ListViewFerlizerParameters.UseCompatibleStateImageBehavior = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ButtonSprayWorkModifyWork)
        Me.GroupBox5.Controls.Add(Me.ButtonSprayWorkDelWork)
        Me.GroupBox5.Controls.Add(Me.ButtonSprayWorkAddWork)
        Me.GroupBox5.Controls.Add(Me.ListViewPulverisation)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 480)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(582, 107)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Pulvérisation :"
        '
        'ListViewPulverisation
        '
        Me.ListViewPulverisation.FullRowSelect = True
        Me.ListViewPulverisation.Location = New System.Drawing.Point(19, 19)
        Me.ListViewPulverisation.MultiSelect = False
        Me.ListViewPulverisation.Name = "ListViewPulverisation"
        Me.ListViewPulverisation.Size = New System.Drawing.Size(514, 80)
        Me.ListViewPulverisation.TabIndex = 1
        Me.ListViewPulverisation.UseCompatibleStateImageBehavior = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ButtonMecanicalWorkModifyWork)
        Me.GroupBox3.Controls.Add(Me.ButtonMecanicalWorkDelWork)
        Me.GroupBox3.Controls.Add(Me.ButtonMecanicalWorkAddWork)
        Me.GroupBox3.Controls.Add(Me.ListViewMecanicalWork)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 256)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(582, 116)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Désherbage mécanique :"
        '
        'ListViewMecanicalWork
        '
        Me.ListViewMecanicalWork.FullRowSelect = True
        Me.ListViewMecanicalWork.Location = New System.Drawing.Point(19, 19)
        Me.ListViewMecanicalWork.MultiSelect = False
        Me.ListViewMecanicalWork.Name = "ListViewMecanicalWork"
        Me.ListViewMecanicalWork.Size = New System.Drawing.Size(514, 80)
        Me.ListViewMecanicalWork.TabIndex = 1
        Me.ListViewMecanicalWork.UseCompatibleStateImageBehavior = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ButtonHarvestModifyWork)
        Me.GroupBox7.Controls.Add(Me.ButtonHarvestDelWork)
        Me.GroupBox7.Controls.Add(Me.ListViewHarvest)
        Me.GroupBox7.Controls.Add(Me.ButtonHarvestAddWork)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 588)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(582, 158)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Récolte :"
        '
        'ListViewHarvest
        '
        Me.ListViewHarvest.FullRowSelect = True
        Me.ListViewHarvest.Location = New System.Drawing.Point(19, 17)
        Me.ListViewHarvest.MultiSelect = False
        Me.ListViewHarvest.Name = "ListViewHarvest"
        Me.ListViewHarvest.Size = New System.Drawing.Size(514, 133)
        Me.ListViewHarvest.TabIndex = 1
        Me.ListViewHarvest.UseCompatibleStateImageBehavior = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ButtonIrrigationModify)
        Me.GroupBox8.Controls.Add(Me.ButtonIrrigationDel)
        Me.GroupBox8.Controls.Add(Me.ButtonIrrigationAdd)
        Me.GroupBox8.Controls.Add(Me.ListViewIrrigation)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 858)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(582, 107)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Irrigation :"
        '
        'ListViewIrrigation
        '
        Me.ListViewIrrigation.FullRowSelect = True
        Me.ListViewIrrigation.Location = New System.Drawing.Point(19, 19)
        Me.ListViewIrrigation.MultiSelect = False
        Me.ListViewIrrigation.Name = "ListViewIrrigation"
        Me.ListViewIrrigation.Size = New System.Drawing.Size(514, 80)
        Me.ListViewIrrigation.TabIndex = 1
        Me.ListViewIrrigation.UseCompatibleStateImageBehavior = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ButtonSpreaderWorkModifyWork)
        Me.GroupBox4.Controls.Add(Me.ButtonSpreaderWorkDelWork)
        Me.GroupBox4.Controls.Add(Me.ListViewEpandage)
        Me.GroupBox4.Controls.Add(Me.ButtonSpreaderWorkAddWork)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 373)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(582, 107)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Epandage :"
        '
        'ListViewEpandage
        '
        Me.ListViewEpandage.FullRowSelect = True
        Me.ListViewEpandage.Location = New System.Drawing.Point(19, 19)
        Me.ListViewEpandage.MultiSelect = False
        Me.ListViewEpandage.Name = "ListViewEpandage"
        Me.ListViewEpandage.Size = New System.Drawing.Size(514, 80)
        Me.ListViewEpandage.TabIndex = 1
        Me.ListViewEpandage.UseCompatibleStateImageBehavior = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonSoilWorkModifyWork)
        Me.GroupBox2.Controls.Add(Me.ButtonSoilWorkDelWork)
        Me.GroupBox2.Controls.Add(Me.ButtonSoilWorkAddWork)
        Me.GroupBox2.Controls.Add(Me.ListViewSoilWorkParameters)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(582, 116)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Travail du sol :"
        '
        'ListViewSoilWorkParameters
        '
        Me.ListViewSoilWorkParameters.FullRowSelect = True
        Me.ListViewSoilWorkParameters.Location = New System.Drawing.Point(19, 19)
        Me.ListViewSoilWorkParameters.MultiSelect = False
        Me.ListViewSoilWorkParameters.Name = "ListViewSoilWorkParameters"
        Me.ListViewSoilWorkParameters.Size = New System.Drawing.Size(514, 80)
        Me.ListViewSoilWorkParameters.TabIndex = 0
        Me.ListViewSoilWorkParameters.UseCompatibleStateImageBehavior = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonSemisModifyWork)
        Me.GroupBox1.Controls.Add(Me.ButtonSemisDelWork)
        Me.GroupBox1.Controls.Add(Me.ButtonSemisAddWork)
        Me.GroupBox1.Controls.Add(Me.ListViewSemisParameters)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 129)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(582, 127)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Semis :"
        '
        'ListViewSemisParameters
        '
        Me.ListViewSemisParameters.FullRowSelect = True
        Me.ListViewSemisParameters.Location = New System.Drawing.Point(19, 19)
        Me.ListViewSemisParameters.MultiSelect = False
        Me.ListViewSemisParameters.Name = "ListViewSemisParameters"
        Me.ListViewSemisParameters.Size = New System.Drawing.Size(514, 98)
        Me.ListViewSemisParameters.TabIndex = 1
        Me.ListViewSemisParameters.UseCompatibleStateImageBehavior = False
        '
        'TabPageIntermediateCulturesParameters
        '
        Me.TabPageIntermediateCulturesParameters.Controls.Add(Me.GroupBoxIFTherbicideInterculture)
        Me.TabPageIntermediateCulturesParameters.Controls.Add(Me.GroupBoxAddModifyIntermediateCulture)
        Me.TabPageIntermediateCulturesParameters.Controls.Add(Me.ButtonOrganizeNameDown)
        Me.TabPageIntermediateCulturesParameters.Controls.Add(Me.ButtonOrganizeNameUp)
        Me.TabPageIntermediateCulturesParameters.Controls.Add(Me.ButtonModifyIntermediateCulture)
        Me.TabPageIntermediateCulturesParameters.Controls.Add(Me.ButtonDelIntermediateCulture)
        Me.TabPageIntermediateCulturesParameters.Controls.Add(Me.ButtonAddIntermediateCulture)
        Me.TabPageIntermediateCulturesParameters.Controls.Add(Me.ListViewIntermediateCulturesParameters)
        Me.TabPageIntermediateCulturesParameters.Location = New System.Drawing.Point(4, 22)
        Me.TabPageIntermediateCulturesParameters.Name = "TabPageIntermediateCulturesParameters"
        Me.TabPageIntermediateCulturesParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageIntermediateCulturesParameters.Size = New System.Drawing.Size(630, 440)
        Me.TabPageIntermediateCulturesParameters.TabIndex = 1
        Me.TabPageIntermediateCulturesParameters.Text = "Paramètres des cultures intermédiaires"
        Me.TabPageIntermediateCulturesParameters.UseVisualStyleBackColor = True
        '
        'GroupBoxIFTherbicideInterculture
        '
        Me.GroupBoxIFTherbicideInterculture.Controls.Add(Me.GroupBoxAddHerbicideInterculture)
        Me.GroupBoxIFTherbicideInterculture.Controls.Add(Me.ListViewIntermediateCultureWeeding)
        Me.GroupBoxIFTherbicideInterculture.Location = New System.Drawing.Point(381, 173)
        Me.GroupBoxIFTherbicideInterculture.Name = "GroupBoxIFTherbicideInterculture"
        Me.GroupBoxIFTherbicideInterculture.Size = New System.Drawing.Size(246, 261)
        Me.GroupBoxIFTherbicideInterculture.TabIndex = 18
        Me.GroupBoxIFTherbicideInterculture.TabStop = False
        Me.GroupBoxIFTherbicideInterculture.Text = "IFT herbicide en interculture :"
        '
        'GroupBoxAddHerbicideInterculture
        '
        Me.GroupBoxAddHerbicideInterculture.Controls.Add(Me.Label4)
        Me.GroupBoxAddHerbicideInterculture.Controls.Add(Me.NumericUpDownIntermediateCultureIftCost)
        Me.GroupBoxAddHerbicideInterculture.Controls.Add(Me.TextBoxIntermediateCultureProgramTypeName)
        Me.GroupBoxAddHerbicideInterculture.Controls.Add(Me.Label3)
        Me.GroupBoxAddHerbicideInterculture.Controls.Add(Me.Label2)
        Me.GroupBoxAddHerbicideInterculture.Controls.Add(Me.ButtonAddHerbicides)
        Me.GroupBoxAddHerbicideInterculture.Location = New System.Drawing.Point(3, 121)
        Me.GroupBoxAddHerbicideInterculture.Name = "GroupBoxAddHerbicideInterculture"
        Me.GroupBoxAddHerbicideInterculture.Size = New System.Drawing.Size(240, 134)
        Me.GroupBoxAddHerbicideInterculture.TabIndex = 1
        Me.GroupBoxAddHerbicideInterculture.TabStop = False
        Me.GroupBoxAddHerbicideInterculture.Text = "Ajouter une valeur herbicide en interculture :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(129, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "(€/ha/unité d'IFT)"
        '
        'NumericUpDownIntermediateCultureIftCost
        '
        Me.NumericUpDownIntermediateCultureIftCost.Location = New System.Drawing.Point(123, 48)
        Me.NumericUpDownIntermediateCultureIftCost.Name = "NumericUpDownIntermediateCultureIftCost"
        Me.NumericUpDownIntermediateCultureIftCost.Size = New System.Drawing.Size(103, 20)
        Me.NumericUpDownIntermediateCultureIftCost.TabIndex = 17
        '
        'TextBoxIntermediateCultureProgramTypeName
        '
        Me.TextBoxIntermediateCultureProgramTypeName.Location = New System.Drawing.Point(123, 22)
        Me.TextBoxIntermediateCultureProgramTypeName.Name = "TextBoxIntermediateCultureProgramTypeName"
        Me.TextBoxIntermediateCultureProgramTypeName.Size = New System.Drawing.Size(103, 20)
        Me.TextBoxIntermediateCultureProgramTypeName.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Coût de l'unité d'IFT :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Programme type :"
        '
        'ListViewIntermediateCultureWeeding
        '
        Me.ListViewIntermediateCultureWeeding.Location = New System.Drawing.Point(6, 19)
        Me.ListViewIntermediateCultureWeeding.Name = "ListViewIntermediateCultureWeeding"
        Me.ListViewIntermediateCultureWeeding.Size = New System.Drawing.Size(236, 97)
        Me.ListViewIntermediateCultureWeeding.TabIndex = 0
        Me.ListViewIntermediateCultureWeeding.UseCompatibleStateImageBehavior = False
        '
        'GroupBoxAddModifyIntermediateCulture
        '
        Me.GroupBoxAddModifyIntermediateCulture.Controls.Add(Me.NumericUpDownIntermediateCultureCost)
        Me.GroupBoxAddModifyIntermediateCulture.Controls.Add(Me.LabelIntermediateCultureNameUnit)
        Me.GroupBoxAddModifyIntermediateCulture.Controls.Add(Me.TextBoxIntermediateCUltureName)
        Me.GroupBoxAddModifyIntermediateCulture.Controls.Add(Me.Label1)
        Me.GroupBoxAddModifyIntermediateCulture.Controls.Add(Me.ButtonValidateAddIntermediateCUlture)
        Me.GroupBoxAddModifyIntermediateCulture.Enabled = False
        Me.GroupBoxAddModifyIntermediateCulture.Location = New System.Drawing.Point(381, 6)
        Me.GroupBoxAddModifyIntermediateCulture.Name = "GroupBoxAddModifyIntermediateCulture"
        Me.GroupBoxAddModifyIntermediateCulture.Size = New System.Drawing.Size(246, 161)
        Me.GroupBoxAddModifyIntermediateCulture.TabIndex = 14
        Me.GroupBoxAddModifyIntermediateCulture.TabStop = False
        Me.GroupBoxAddModifyIntermediateCulture.Text = "Ajouter une culture intermédiaire :"
        '
        'NumericUpDownIntermediateCultureCost
        '
        Me.NumericUpDownIntermediateCultureCost.Location = New System.Drawing.Point(151, 65)
        Me.NumericUpDownIntermediateCultureCost.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownIntermediateCultureCost.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDownIntermediateCultureCost.Name = "NumericUpDownIntermediateCultureCost"
        Me.NumericUpDownIntermediateCultureCost.Size = New System.Drawing.Size(58, 20)
        Me.NumericUpDownIntermediateCultureCost.TabIndex = 4
        Me.NumericUpDownIntermediateCultureCost.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'LabelIntermediateCultureNameUnit
        '
        Me.LabelIntermediateCultureNameUnit.AutoSize = True
        Me.LabelIntermediateCultureNameUnit.Location = New System.Drawing.Point(11, 67)
        Me.LabelIntermediateCultureNameUnit.Name = "LabelIntermediateCultureNameUnit"
        Me.LabelIntermediateCultureNameUnit.Size = New System.Drawing.Size(72, 13)
        Me.LabelIntermediateCultureNameUnit.TabIndex = 3
        Me.LabelIntermediateCultureNameUnit.Text = "Coûts (€/ha) :"
        '
        'TextBoxIntermediateCUltureName
        '
        Me.TextBoxIntermediateCUltureName.Location = New System.Drawing.Point(89, 27)
        Me.TextBoxIntermediateCUltureName.Name = "TextBoxIntermediateCUltureName"
        Me.TextBoxIntermediateCUltureName.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxIntermediateCUltureName.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nom :"
        '
        'ButtonValidateAddIntermediateCUlture
        '
        Me.ButtonValidateAddIntermediateCUlture.AccessibleName = "u"
        Me.ButtonValidateAddIntermediateCUlture.Image = My.Resources.Resources.emblem_certified_green
        Me.ButtonValidateAddIntermediateCUlture.Location = New System.Drawing.Point(62, 103)
        Me.ButtonValidateAddIntermediateCUlture.Name = "ButtonValidateAddIntermediateCUlture"
        Me.ButtonValidateAddIntermediateCUlture.Size = New System.Drawing.Size(102, 41)
        Me.ButtonValidateAddIntermediateCUlture.TabIndex = 0
        Me.ButtonValidateAddIntermediateCUlture.Text = "Valider"
        Me.ButtonValidateAddIntermediateCUlture.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonValidateAddIntermediateCUlture.UseVisualStyleBackColor = True
        '
        'ListViewIntermediateCulturesParameters
        '
        Me.ListViewIntermediateCulturesParameters.FullRowSelect = True
        Me.ListViewIntermediateCulturesParameters.Location = New System.Drawing.Point(6, 6)
        Me.ListViewIntermediateCulturesParameters.MultiSelect = False
        Me.ListViewIntermediateCulturesParameters.Name = "ListViewIntermediateCulturesParameters"
        Me.ListViewIntermediateCulturesParameters.Size = New System.Drawing.Size(329, 428)
        Me.ListViewIntermediateCulturesParameters.TabIndex = 0
        Me.ListViewIntermediateCulturesParameters.UseCompatibleStateImageBehavior = False
        '
        'TabPageCulturesParameters
        '
        Me.TabPageCulturesParameters.Controls.Add(Me.ButtonExplanationCalculCoeffK)
        Me.TabPageCulturesParameters.Controls.Add(Me.ButtonCultureParameterAdd)
        Me.TabPageCulturesParameters.Controls.Add(Me.ButtonCultureParameterDelete)
        Me.TabPageCulturesParameters.Controls.Add(Me.ButtonCultureParameterDuplicate)
        Me.TabPageCulturesParameters.Controls.Add(Me.LabelSupprCulture)
        Me.TabPageCulturesParameters.Controls.Add(Me.DataGridViewCulturesParameters)
        Me.TabPageCulturesParameters.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCulturesParameters.Name = "TabPageCulturesParameters"
        Me.TabPageCulturesParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCulturesParameters.Size = New System.Drawing.Size(630, 440)
        Me.TabPageCulturesParameters.TabIndex = 0
        Me.TabPageCulturesParameters.Text = "Paramètres des cultures"
        Me.TabPageCulturesParameters.UseVisualStyleBackColor = True
        '
        'ButtonExplanationCalculCoeffK
        '
        Me.ButtonExplanationCalculCoeffK.Location = New System.Drawing.Point(437, 399)
        Me.ButtonExplanationCalculCoeffK.Name = "ButtonExplanationCalculCoeffK"
        Me.ButtonExplanationCalculCoeffK.Size = New System.Drawing.Size(106, 35)
        Me.ButtonExplanationCalculCoeffK.TabIndex = 50
        Me.ButtonExplanationCalculCoeffK.Text = "Méthode de calcul du coefficient K"
        Me.ButtonExplanationCalculCoeffK.UseVisualStyleBackColor = True
        '
        'ButtonCultureParameterAdd
        '
        Me.ButtonCultureParameterAdd.Image = My.Resources.Resources.stock_new_window
        Me.ButtonCultureParameterAdd.Location = New System.Drawing.Point(19, 402)
        Me.ButtonCultureParameterAdd.Name = "ButtonCultureParameterAdd"
        Me.ButtonCultureParameterAdd.Size = New System.Drawing.Size(126, 28)
        Me.ButtonCultureParameterAdd.TabIndex = 4
        Me.ButtonCultureParameterAdd.Text = "Nouvelle culture"
        Me.ButtonCultureParameterAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonCultureParameterAdd.UseVisualStyleBackColor = True
        '
        'ButtonCultureParameterDelete
        '
        Me.ButtonCultureParameterDelete.Enabled = False
        Me.ButtonCultureParameterDelete.Image = My.Resources.Resources.del
        Me.ButtonCultureParameterDelete.Location = New System.Drawing.Point(269, 402)
        Me.ButtonCultureParameterDelete.Name = "ButtonCultureParameterDelete"
        Me.ButtonCultureParameterDelete.Size = New System.Drawing.Size(98, 28)
        Me.ButtonCultureParameterDelete.TabIndex = 3
        Me.ButtonCultureParameterDelete.Text = "Supprimer"
        Me.ButtonCultureParameterDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonCultureParameterDelete.UseVisualStyleBackColor = True
        '
        'ButtonCultureParameterDuplicate
        '
        Me.ButtonCultureParameterDuplicate.Enabled = False
        Me.ButtonCultureParameterDuplicate.Image = My.Resources.Resources.Duplicate
        Me.ButtonCultureParameterDuplicate.Location = New System.Drawing.Point(159, 402)
        Me.ButtonCultureParameterDuplicate.Name = "ButtonCultureParameterDuplicate"
        Me.ButtonCultureParameterDuplicate.Size = New System.Drawing.Size(98, 28)
        Me.ButtonCultureParameterDuplicate.TabIndex = 2
        Me.ButtonCultureParameterDuplicate.Text = "Dupliquer"
        Me.ButtonCultureParameterDuplicate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonCultureParameterDuplicate.UseVisualStyleBackColor = True
        '
        'LabelSupprCulture
        '
        Me.LabelSupprCulture.AutoSize = True
        Me.LabelSupprCulture.ForeColor = System.Drawing.Color.Red
        Me.LabelSupprCulture.Location = New System.Drawing.Point(100, 411)
        Me.LabelSupprCulture.Name = "LabelSupprCulture"
        Me.LabelSupprCulture.Size = New System.Drawing.Size(505, 13)
        Me.LabelSupprCulture.TabIndex = 1
        Me.LabelSupprCulture.Text = "Pour supprimer une culture, veuillez sélectionner la ligne correspondante et appu" & _
    "yer sur la touche ""Suppr"""
        Me.LabelSupprCulture.Visible = False
        '
        'DataGridViewCulturesParameters
        '
        Me.DataGridViewCulturesParameters.AllowUserToAddRows = False
        Me.DataGridViewCulturesParameters.AllowUserToDeleteRows = False
        Me.DataGridViewCulturesParameters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewCulturesParameters.Location = New System.Drawing.Point(6, 6)
        Me.DataGridViewCulturesParameters.Name = "DataGridViewCulturesParameters"
        Me.DataGridViewCulturesParameters.RowHeadersWidth = 10
        Me.DataGridViewCulturesParameters.Size = New System.Drawing.Size(618, 388)
        Me.DataGridViewCulturesParameters.TabIndex = 0
        '
        'TabControlParameters
        '
        Me.TabControlParameters.Controls.Add(Me.TabPageCulturesParameters)
        Me.TabControlParameters.Controls.Add(Me.TabPageIntermediateCulturesParameters)
        Me.TabControlParameters.Controls.Add(Me.TabPageWorkParameters)
        Me.TabControlParameters.Location = New System.Drawing.Point(242, 106)
        Me.TabControlParameters.Name = "TabControlParameters"
        Me.TabControlParameters.SelectedIndex = 0
        Me.TabControlParameters.Size = New System.Drawing.Size(638, 466)
        Me.TabControlParameters.TabIndex = 2
        '
        'frm_ParametersManagement
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1021, 616)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonExportParameterFile)
        Me.Controls.Add(Me.ButtonExportParameterToExcel)
        Me.Controls.Add(Me.GroupBoxAdministrationFonctionnality)
        Me.Controls.Add(Me.ButtonImportParametersFile)
        Me.Controls.Add(Me.GroupBoxLegende)
        Me.Controls.Add(Me.ButtonParametersSourcesVisualisation)
        Me.Controls.Add(Me.ButtonSaveParameters)
        Me.Controls.Add(Me.groupBoxImportExcelFile)
        Me.Controls.Add(Me.TabControlParameters)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ParametersManagement"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Gestion des paramètres :"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.groupBoxImportExcelFile.ResumeLayout(False)
        Me.groupBoxImportExcelFile.PerformLayout()
        Me.GroupBoxLegende.ResumeLayout(False)
        Me.GroupBoxLegende.PerformLayout()
        Me.GroupBoxAdministrationFonctionnality.ResumeLayout(False)
        Me.GroupBoxAdministrationFonctionnality.PerformLayout()
        Me.TabPageWorkParameters.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPageIntermediateCulturesParameters.ResumeLayout(False)
        Me.GroupBoxIFTherbicideInterculture.ResumeLayout(False)
        Me.GroupBoxAddHerbicideInterculture.ResumeLayout(False)
        Me.GroupBoxAddHerbicideInterculture.PerformLayout()
        CType(Me.NumericUpDownIntermediateCultureIftCost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAddModifyIntermediateCulture.ResumeLayout(False)
        Me.GroupBoxAddModifyIntermediateCulture.PerformLayout()
        CType(Me.NumericUpDownIntermediateCultureCost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCulturesParameters.ResumeLayout(False)
        Me.TabPageCulturesParameters.PerformLayout()
        CType(Me.DataGridViewCulturesParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlParameters.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
