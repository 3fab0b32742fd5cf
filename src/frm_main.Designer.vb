<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_main
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_main))
        Me.PanelMainWorkSpace = New System.Windows.Forms.Panel()
        Me.ButtonUserChoicAlsarenParameters = New System.Windows.Forms.Button()
        Me.ButtonUserChoicEvaluation = New System.Windows.Forms.Button()
        Me.ButtonUserChoicDescription = New System.Windows.Forms.Button()
        Me.ButtonDuplicateCulturalSystem = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxLogoTalbezo = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonImportCulturalSystem = New System.Windows.Forms.Button()
        Me.ButtonCulturalSystemTransfert = New System.Windows.Forms.Button()
        Me.ButtonCulturalSystemVisualisation = New System.Windows.Forms.Button()
        Me.ButtonExportCulturalSystem = New System.Windows.Forms.Button()
        Me.MenuStripMain = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItemMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CréerUnNouveauSystèmeDeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LancerUnCalculToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestionDesParamètresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.AideDeRotAssolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AProposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonDelCulturalSystem = New System.Windows.Forms.Button()
        Me.ButtonNewCulturalSystem = New System.Windows.Forms.Button()
        Me.ButtonDelWorkspace = New System.Windows.Forms.Button()
        Me.ButtonAddWorkspace = New System.Windows.Forms.Button()
        Me.LabelSDCs = New System.Windows.Forms.Label()
        Me.LabelUserWorkspace = New System.Windows.Forms.Label()
        Me.ListBoxWorkSpaceCulturalSystem = New System.Windows.Forms.ListBox()
        Me.ListBoxUserWorkspace = New System.Windows.Forms.ListBox()
        Me.LinkLabelUserName = New System.Windows.Forms.LinkLabel()
        Me.StatusBarUserInformation = New System.Windows.Forms.StatusBar()
        Me.TimerRefreshButton = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabelSofwareParametersVersion = New System.Windows.Forms.LinkLabel()
        Me.PanelMainWorkSpace.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLogoTalbezo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMainWorkSpace
        '
        Me.PanelMainWorkSpace.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.PanelMainWorkSpace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMainWorkSpace.Controls.Add(Me.LinkLabelSofwareParametersVersion)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonUserChoicAlsarenParameters)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonUserChoicEvaluation)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonUserChoicDescription)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonDuplicateCulturalSystem)
        Me.PanelMainWorkSpace.Controls.Add(Me.Label1)
        Me.PanelMainWorkSpace.Controls.Add(Me.PictureBox2)
        Me.PanelMainWorkSpace.Controls.Add(Me.PictureBoxLogoTalbezo)
        Me.PanelMainWorkSpace.Controls.Add(Me.PictureBox1)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonImportCulturalSystem)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonCulturalSystemTransfert)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonCulturalSystemVisualisation)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonExportCulturalSystem)
        Me.PanelMainWorkSpace.Controls.Add(Me.MenuStripMain)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonDelCulturalSystem)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonNewCulturalSystem)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonDelWorkspace)
        Me.PanelMainWorkSpace.Controls.Add(Me.ButtonAddWorkspace)
        Me.PanelMainWorkSpace.Controls.Add(Me.LabelSDCs)
        Me.PanelMainWorkSpace.Controls.Add(Me.LabelUserWorkspace)
        Me.PanelMainWorkSpace.Controls.Add(Me.ListBoxWorkSpaceCulturalSystem)
        Me.PanelMainWorkSpace.Controls.Add(Me.ListBoxUserWorkspace)
        Me.PanelMainWorkSpace.Controls.Add(Me.LinkLabelUserName)
        Me.PanelMainWorkSpace.Location = New System.Drawing.Point(0, -4)
        Me.PanelMainWorkSpace.Name = "PanelMainWorkSpace"
        Me.PanelMainWorkSpace.Size = New System.Drawing.Size(224, 592)
        Me.PanelMainWorkSpace.TabIndex = 19
        '
        'ButtonUserChoicAlsarenParameters
        '
        Me.ButtonUserChoicAlsarenParameters.BackColor = System.Drawing.Color.LightGray
        Me.ButtonUserChoicAlsarenParameters.Location = New System.Drawing.Point(4, 555)
        Me.ButtonUserChoicAlsarenParameters.Name = "ButtonUserChoicAlsarenParameters"
        Me.ButtonUserChoicAlsarenParameters.Size = New System.Drawing.Size(214, 33)
        Me.ButtonUserChoicAlsarenParameters.TabIndex = 28
        Me.ButtonUserChoicAlsarenParameters.Text = "Paramétrage Alsaren"
        Me.ButtonUserChoicAlsarenParameters.UseVisualStyleBackColor = False
        '
        'ButtonUserChoicEvaluation
        '
        Me.ButtonUserChoicEvaluation.BackColor = System.Drawing.Color.LightGray
        Me.ButtonUserChoicEvaluation.Location = New System.Drawing.Point(4, 520)
        Me.ButtonUserChoicEvaluation.Name = "ButtonUserChoicEvaluation"
        Me.ButtonUserChoicEvaluation.Size = New System.Drawing.Size(214, 33)
        Me.ButtonUserChoicEvaluation.TabIndex = 27
        Me.ButtonUserChoicEvaluation.Text = "Evaluation des systèmes de culture"
        Me.ButtonUserChoicEvaluation.UseVisualStyleBackColor = False
        '
        'ButtonUserChoicDescription
        '
        Me.ButtonUserChoicDescription.BackColor = System.Drawing.Color.LightGray
        Me.ButtonUserChoicDescription.Enabled = False
        Me.ButtonUserChoicDescription.Location = New System.Drawing.Point(4, 485)
        Me.ButtonUserChoicDescription.Name = "ButtonUserChoicDescription"
        Me.ButtonUserChoicDescription.Size = New System.Drawing.Size(214, 33)
        Me.ButtonUserChoicDescription.TabIndex = 25
        Me.ButtonUserChoicDescription.Text = "Description des systèmes de culture"
        Me.ButtonUserChoicDescription.UseVisualStyleBackColor = False
        '
        'ButtonDuplicateCulturalSystem
        '
        Me.ButtonDuplicateCulturalSystem.Enabled = False
        Me.ButtonDuplicateCulturalSystem.Image = My.Resources.Resources.Duplicate
        Me.ButtonDuplicateCulturalSystem.Location = New System.Drawing.Point(45, 452)
        Me.ButtonDuplicateCulturalSystem.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonDuplicateCulturalSystem.Name = "ButtonDuplicateCulturalSystem"
        Me.ButtonDuplicateCulturalSystem.Size = New System.Drawing.Size(30, 30)
        Me.ButtonDuplicateCulturalSystem.TabIndex = 26
        Me.ToolTiptiptool.SetToolTip(Me.ButtonDuplicateCulturalSystem, "Dupliquer ce système de culture")
        Me.ButtonDuplicateCulturalSystem.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 24)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Ce calculateur a été conçu avec le soutien financier de l'NORNETRA, et du plan ECOPH" & _
    "YTO 2018."
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = My.Resources.Resources.Logo_DORRAREX_petit
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 49)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(96, 125)
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'PictureBoxLogoTalbezo
        '
        Me.PictureBoxLogoTalbezo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxLogoTalbezo.Image = My.Resources.Resources.Nouveau_logo_TALBEZO1
        Me.PictureBoxLogoTalbezo.Location = New System.Drawing.Point(95, 146)
        Me.PictureBoxLogoTalbezo.Name = "PictureBoxLogoTalbezo"
        Me.PictureBoxLogoTalbezo.Size = New System.Drawing.Size(110, 52)
        Me.PictureBoxLogoTalbezo.TabIndex = 13
        Me.PictureBoxLogoTalbezo.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.logo_SELVETIX_petit
        Me.PictureBox1.Location = New System.Drawing.Point(95, 50)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(126, 96)
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'ButtonImportCulturalSystem
        '
        Me.ButtonImportCulturalSystem.Image = My.Resources.Resources.import2
        Me.ButtonImportCulturalSystem.Location = New System.Drawing.Point(83, 452)
        Me.ButtonImportCulturalSystem.Name = "ButtonImportCulturalSystem"
        Me.ButtonImportCulturalSystem.Size = New System.Drawing.Size(30, 30)
        Me.ButtonImportCulturalSystem.TabIndex = 19
        Me.ToolTiptiptool.SetToolTip(Me.ButtonImportCulturalSystem, "Importer la description d'un système de culture dans l'espace de travail")
        Me.ButtonImportCulturalSystem.UseVisualStyleBackColor = True
        '
        'ButtonCulturalSystemTransfert
        '
        Me.ButtonCulturalSystemTransfert.Image = My.Resources.Resources.emblem_cvs_added3
        Me.ButtonCulturalSystemTransfert.Location = New System.Drawing.Point(181, 362)
        Me.ButtonCulturalSystemTransfert.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonCulturalSystemTransfert.Name = "ButtonCulturalSystemTransfert"
        Me.ButtonCulturalSystemTransfert.Size = New System.Drawing.Size(30, 30)
        Me.ButtonCulturalSystemTransfert.TabIndex = 18
        Me.ToolTiptiptool.SetToolTip(Me.ButtonCulturalSystemTransfert, "Afficher le système de culture")
        Me.ButtonCulturalSystemTransfert.UseVisualStyleBackColor = True
        '
        'ButtonCulturalSystemVisualisation
        '
        Me.ButtonCulturalSystemVisualisation.Enabled = False
        Me.ButtonCulturalSystemVisualisation.Image = My.Resources.Resources.gnome_settings_accessibility_technologies
        Me.ButtonCulturalSystemVisualisation.Location = New System.Drawing.Point(181, 329)
        Me.ButtonCulturalSystemVisualisation.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonCulturalSystemVisualisation.Name = "ButtonCulturalSystemVisualisation"
        Me.ButtonCulturalSystemVisualisation.Size = New System.Drawing.Size(30, 30)
        Me.ButtonCulturalSystemVisualisation.TabIndex = 15
        Me.ToolTiptiptool.SetToolTip(Me.ButtonCulturalSystemVisualisation, "Description du système de culture")
        Me.ButtonCulturalSystemVisualisation.UseVisualStyleBackColor = True
        '
        'ButtonExportCulturalSystem
        '
        Me.ButtonExportCulturalSystem.Image = My.Resources.Resources.export
        Me.ButtonExportCulturalSystem.Location = New System.Drawing.Point(123, 452)
        Me.ButtonExportCulturalSystem.Name = "ButtonExportCulturalSystem"
        Me.ButtonExportCulturalSystem.Size = New System.Drawing.Size(30, 30)
        Me.ButtonExportCulturalSystem.TabIndex = 14
        Me.ToolTiptiptool.SetToolTip(Me.ButtonExportCulturalSystem, "Exporter la description du système de culture sélectionné")
        Me.ButtonExportCulturalSystem.UseVisualStyleBackColor = True
        '
        'MenuStripMain
        '
        Me.MenuStripMain.AutoSize = False
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItemMenu, Me.ToolStripMenuItemHelp})
        Me.MenuStripMain.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripMain.Name = "MenuStripMain"
        Me.MenuStripMain.Size = New System.Drawing.Size(222, 24)
        Me.MenuStripMain.TabIndex = 14
        Me.MenuStripMain.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItemMenu
        '
        Me.MenuToolStripMenuItemMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserToolStripMenuItem, Me.CréerUnNouveauSystèmeDeToolStripMenuItem, Me.LancerUnCalculToolStripMenuItem, Me.GestionDesParamètresToolStripMenuItem})
        Me.MenuToolStripMenuItemMenu.Name = "MenuToolStripMenuItemMenu"
        Me.MenuToolStripMenuItemMenu.Size = New System.Drawing.Size(50, 20)
        Me.MenuToolStripMenuItemMenu.Text = "Menu"
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.Image = My.Resources.Resources.icontexto_user_web20_netvibes
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        Me.UserToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.UserToolStripMenuItem.Text = "Gestion des utilisateurs"
        '
        'CréerUnNouveauSystèmeDeToolStripMenuItem
        '
        Me.CréerUnNouveauSystèmeDeToolStripMenuItem.Image = My.Resources.Resources.modify1
        Me.CréerUnNouveauSystèmeDeToolStripMenuItem.Name = "CréerUnNouveauSystèmeDeToolStripMenuItem"
        Me.CréerUnNouveauSystèmeDeToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.CréerUnNouveauSystèmeDeToolStripMenuItem.Text = "Description des systèmes de culture"
        '
        'LancerUnCalculToolStripMenuItem
        '
        Me.LancerUnCalculToolStripMenuItem.Image = My.Resources.Resources.new_icon11
        Me.LancerUnCalculToolStripMenuItem.Name = "LancerUnCalculToolStripMenuItem"
        Me.LancerUnCalculToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.LancerUnCalculToolStripMenuItem.Text = "Evaluation des systèmes de culture"
        '
        'GestionDesParamètresToolStripMenuItem
        '
        Me.GestionDesParamètresToolStripMenuItem.Image = My.Resources.Resources.gnome_settings
        Me.GestionDesParamètresToolStripMenuItem.Name = "GestionDesParamètresToolStripMenuItem"
        Me.GestionDesParamètresToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.GestionDesParamètresToolStripMenuItem.Text = "Gestion des paramètres"
        '
        'ToolStripMenuItemHelp
        '
        Me.ToolStripMenuItemHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AideDeRotAssolToolStripMenuItem, Me.AProposToolStripMenuItem})
        Me.ToolStripMenuItemHelp.Image = My.Resources.Resources.gtk_dialog_question
        Me.ToolStripMenuItemHelp.Name = "ToolStripMenuItemHelp"
        Me.ToolStripMenuItemHelp.Size = New System.Drawing.Size(28, 20)
        '
        'AideDeRotAssolToolStripMenuItem
        '
        Me.AideDeRotAssolToolStripMenuItem.Image = My.Resources.Resources.gnome_help
        Me.AideDeRotAssolToolStripMenuItem.Name = "AideDeRotAssolToolStripMenuItem"
        Me.AideDeRotAssolToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.AideDeRotAssolToolStripMenuItem.Text = "Aide du calculateur Alsaren"
        '
        'AProposToolStripMenuItem
        '
        Me.AProposToolStripMenuItem.Image = My.Resources.Resources.gtk_dialog_info
        Me.AProposToolStripMenuItem.Name = "AProposToolStripMenuItem"
        Me.AProposToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.AProposToolStripMenuItem.Text = "A propos"
        '
        'ButtonDelCulturalSystem
        '
        Me.ButtonDelCulturalSystem.Image = My.Resources.Resources.del
        Me.ButtonDelCulturalSystem.Location = New System.Drawing.Point(161, 452)
        Me.ButtonDelCulturalSystem.Name = "ButtonDelCulturalSystem"
        Me.ButtonDelCulturalSystem.Size = New System.Drawing.Size(30, 30)
        Me.ButtonDelCulturalSystem.TabIndex = 11
        Me.ToolTiptiptool.SetToolTip(Me.ButtonDelCulturalSystem, "Supprimer un système de culture de l'espace de travail")
        Me.ButtonDelCulturalSystem.UseVisualStyleBackColor = True
        '
        'ButtonNewCulturalSystem
        '
        Me.ButtonNewCulturalSystem.Enabled = False
        Me.ButtonNewCulturalSystem.Image = My.Resources.Resources.stock_new_window
        Me.ButtonNewCulturalSystem.Location = New System.Drawing.Point(8, 452)
        Me.ButtonNewCulturalSystem.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonNewCulturalSystem.Name = "ButtonNewCulturalSystem"
        Me.ButtonNewCulturalSystem.Size = New System.Drawing.Size(30, 30)
        Me.ButtonNewCulturalSystem.TabIndex = 10
        Me.ToolTiptiptool.SetToolTip(Me.ButtonNewCulturalSystem, "Créer un nouveau système de culture")
        Me.ButtonNewCulturalSystem.UseVisualStyleBackColor = True
        '
        'ButtonDelWorkspace
        '
        Me.ButtonDelWorkspace.Image = My.Resources.Resources.del
        Me.ButtonDelWorkspace.Location = New System.Drawing.Point(181, 270)
        Me.ButtonDelWorkspace.Name = "ButtonDelWorkspace"
        Me.ButtonDelWorkspace.Size = New System.Drawing.Size(32, 32)
        Me.ButtonDelWorkspace.TabIndex = 9
        Me.ToolTiptiptool.SetToolTip(Me.ButtonDelWorkspace, "Supprimer un espace de travail")
        Me.ButtonDelWorkspace.UseVisualStyleBackColor = True
        '
        'ButtonAddWorkspace
        '
        Me.ButtonAddWorkspace.Image = My.Resources.Resources.add
        Me.ButtonAddWorkspace.Location = New System.Drawing.Point(181, 236)
        Me.ButtonAddWorkspace.Name = "ButtonAddWorkspace"
        Me.ButtonAddWorkspace.Size = New System.Drawing.Size(32, 32)
        Me.ButtonAddWorkspace.TabIndex = 8
        Me.ToolTiptiptool.SetToolTip(Me.ButtonAddWorkspace, "Ajouter un nouvel espace de travail")
        Me.ButtonAddWorkspace.UseVisualStyleBackColor = True
        '
        'LabelSDCs
        '
        Me.LabelSDCs.AutoSize = True
        Me.LabelSDCs.Location = New System.Drawing.Point(5, 313)
        Me.LabelSDCs.Name = "LabelSDCs"
        Me.LabelSDCs.Size = New System.Drawing.Size(163, 13)
        Me.LabelSDCs.TabIndex = 6
        Me.LabelSDCs.Text = "Systèmes de culture disponibles :"
        '
        'LabelUserWorkspace
        '
        Me.LabelUserWorkspace.AutoSize = True
        Me.LabelUserWorkspace.Location = New System.Drawing.Point(5, 212)
        Me.LabelUserWorkspace.Name = "LabelUserWorkspace"
        Me.LabelUserWorkspace.Size = New System.Drawing.Size(120, 13)
        Me.LabelUserWorkspace.TabIndex = 5
        Me.LabelUserWorkspace.Text = "Vos espaces de travail :"
        Me.ToolTiptiptool.SetToolTip(Me.LabelUserWorkspace, "Un espace de travail permet de classer au même endroit des systèmes de culture ay" & _
        "ant un lien entre eux : même exploitation, même thématique travaillée,…")
        '
        'ListBoxWorkSpaceCulturalSystem
        '
        Me.ListBoxWorkSpaceCulturalSystem.FormattingEnabled = True
        Me.ListBoxWorkSpaceCulturalSystem.HorizontalScrollbar = True
        Me.ListBoxWorkSpaceCulturalSystem.Location = New System.Drawing.Point(7, 329)
        Me.ListBoxWorkSpaceCulturalSystem.MaximumSize = New System.Drawing.Size(170, 134)
        Me.ListBoxWorkSpaceCulturalSystem.Name = "ListBoxWorkSpaceCulturalSystem"
        Me.ListBoxWorkSpaceCulturalSystem.Size = New System.Drawing.Size(170, 121)
        Me.ListBoxWorkSpaceCulturalSystem.TabIndex = 3
        '
        'ListBoxUserWorkspace
        '
        Me.ListBoxUserWorkspace.FormattingEnabled = True
        Me.ListBoxUserWorkspace.HorizontalScrollbar = True
        Me.ListBoxUserWorkspace.Location = New System.Drawing.Point(5, 228)
        Me.ListBoxUserWorkspace.Name = "ListBoxUserWorkspace"
        Me.ListBoxUserWorkspace.Size = New System.Drawing.Size(170, 82)
        Me.ListBoxUserWorkspace.TabIndex = 2
        '
        'LinkLabelUserName
        '
        Me.LinkLabelUserName.AutoSize = True
        Me.LinkLabelUserName.Location = New System.Drawing.Point(5, 196)
        Me.LinkLabelUserName.Name = "LinkLabelUserName"
        Me.LinkLabelUserName.Size = New System.Drawing.Size(59, 13)
        Me.LinkLabelUserName.TabIndex = 1
        Me.LinkLabelUserName.TabStop = True
        Me.LinkLabelUserName.Text = "Utilisateur :"
        '
        'StatusBarUserInformation
        '
        Me.StatusBarUserInformation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.StatusBarUserInformation.Location = New System.Drawing.Point(0, 592)
        Me.StatusBarUserInformation.Name = "StatusBarUserInformation"
        Me.StatusBarUserInformation.Size = New System.Drawing.Size(892, 24)
        Me.StatusBarUserInformation.TabIndex = 20
        Me.StatusBarUserInformation.Text = "Calculateur Alsaren démarré, "
        '
        'TimerRefreshButton
        '
        Me.TimerRefreshButton.Enabled = True
        '
        'LinkLabelSofwareParametersVersion
        '
        Me.LinkLabelSofwareParametersVersion.AutoSize = True
        Me.LinkLabelSofwareParametersVersion.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabelSofwareParametersVersion.Location = New System.Drawing.Point(87, 7)
        Me.LinkLabelSofwareParametersVersion.Name = "LinkLabelSofwareParametersVersion"
        Me.LinkLabelSofwareParametersVersion.Size = New System.Drawing.Size(59, 13)
        Me.LinkLabelSofwareParametersVersion.TabIndex = 22
        Me.LinkLabelSofwareParametersVersion.TabStop = True
        Me.LinkLabelSofwareParametersVersion.Text = "LinkLabel1"
        '
        'frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 616)
        Me.Controls.Add(Me.StatusBarUserInformation)
        Me.Controls.Add(Me.PanelMainWorkSpace)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(650, 550)
        Me.Name = "frm_main"
        Me.Text = "Calculateur Alsaren"
        Me.PanelMainWorkSpace.ResumeLayout(False)
        Me.PanelMainWorkSpace.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLogoTalbezo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStripMain.ResumeLayout(False)
        Me.MenuStripMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolBarParameters As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarCulturalSystem As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarCalculate As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonParameters As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonCulturalSystems As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonCalculate As System.Windows.Forms.ToolBarButton

    Friend WithEvents PanelMainWorkSpace As System.Windows.Forms.Panel
    Friend WithEvents ButtonAddWorkspace As System.Windows.Forms.Button
    Friend WithEvents LabelUserWorkspace As System.Windows.Forms.Label
    Friend WithEvents ListBoxUserWorkspace As System.Windows.Forms.ListBox
    Friend WithEvents LinkLabelUserName As System.Windows.Forms.LinkLabel
    Friend WithEvents ButtonCulturalSystemVisualisation As System.Windows.Forms.Button
    Friend WithEvents ButtonExportCulturalSystem As System.Windows.Forms.Button
    Friend WithEvents PictureBoxLogoTalbezo As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStripMain As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItemMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AideDeRotAssolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AProposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonDelCulturalSystem As System.Windows.Forms.Button
    Friend WithEvents ButtonNewCulturalSystem As System.Windows.Forms.Button
    Friend WithEvents ButtonDelWorkspace As System.Windows.Forms.Button
    Friend WithEvents LabelSDCs As System.Windows.Forms.Label
    Friend WithEvents ListBoxWorkSpaceCulturalSystem As System.Windows.Forms.ListBox
    Friend WithEvents StatusBarUserInformation As System.Windows.Forms.StatusBar
    Friend WithEvents ToolBarButtonParam As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonCalcul As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonSystemCult As System.Windows.Forms.ToolBarButton
    Friend WithEvents TimerRefreshButton As System.Windows.Forms.Timer
    Friend WithEvents ButtonCulturalSystemTransfert As System.Windows.Forms.Button
    Friend WithEvents ButtonImportCulturalSystem As System.Windows.Forms.Button
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
    Friend WithEvents GestionDesParamètresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CréerUnNouveauSystèmeDeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LancerUnCalculToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonUserChoicEvaluation As System.Windows.Forms.Button
    Friend WithEvents ButtonUserChoicDescription As System.Windows.Forms.Button
    Friend WithEvents ButtonDuplicateCulturalSystem As System.Windows.Forms.Button
    Friend WithEvents ButtonUserChoicAlsarenParameters As System.Windows.Forms.Button
    Friend WithEvents LinkLabelSofwareParametersVersion As System.Windows.Forms.LinkLabel

End Class
