<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_calculate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_calculate))
        Me.ListViewCulturalSystemReference = New System.Windows.Forms.ListView()
        Me.ListViewIndicatorsResults = New System.Windows.Forms.ListView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControlIndicatorsResults = New System.Windows.Forms.TabControl()
        Me.TabPageCompareCulturalSystems = New System.Windows.Forms.TabPage()
        Me.TimerRefreshButton = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTiptiptool = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonConsultUserModifications = New System.Windows.Forms.Button()
        Me.ButtonDelCultureSystemRef = New System.Windows.Forms.Button()
        Me.ButtonSetNotCultureSystemRef = New System.Windows.Forms.Button()
        Me.ButtonReportVisualization = New System.Windows.Forms.Button()
        Me.ButtonSetCultureSystemRef = New System.Windows.Forms.Button()
        Me.ButtonSaveResults = New System.Windows.Forms.Button()
        Me.ButtonImportResults = New System.Windows.Forms.Button()
        Me.ButtonDisplayExcelResults = New System.Windows.Forms.Button()
        Me.ButtonDelCultureSystemAlternative = New System.Windows.Forms.Button()
        Me.ButtonAddCultureSystem = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListViewCultureSystemsAlternative = New System.Windows.Forms.ListView()
        Me.ButtonCalculate = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabControlIndicatorsResults.SuspendLayout()
        Me.TabPageCompareCulturalSystems.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListViewCulturalSystemReference
        '
        Me.ListViewCulturalSystemReference.FullRowSelect = True
        Me.ListViewCulturalSystemReference.Location = New System.Drawing.Point(233, 28)
        Me.ListViewCulturalSystemReference.Name = "ListViewCulturalSystemReference"
        Me.ListViewCulturalSystemReference.Size = New System.Drawing.Size(606, 42)
        Me.ListViewCulturalSystemReference.TabIndex = 0
        Me.ListViewCulturalSystemReference.UseCompatibleStateImageBehavior = False
        '
        'ListViewIndicatorsResults
        '
        Me.ListViewIndicatorsResults.FullRowSelect = True
        Me.ListViewIndicatorsResults.Location = New System.Drawing.Point(6, 6)
        Me.ListViewIndicatorsResults.Name = "ListViewIndicatorsResults"
        Me.ListViewIndicatorsResults.Size = New System.Drawing.Size(547, 291)
        Me.ListViewIndicatorsResults.TabIndex = 2
        Me.ListViewIndicatorsResults.UseCompatibleStateImageBehavior = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(230, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Système de culture de référence :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(230, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Résultats de l'évaluation :"
        '
        'TabControlIndicatorsResults
        '
        Me.TabControlIndicatorsResults.Controls.Add(Me.TabPageCompareCulturalSystems)
        Me.TabControlIndicatorsResults.Location = New System.Drawing.Point(233, 234)
        Me.TabControlIndicatorsResults.Name = "TabControlIndicatorsResults"
        Me.TabControlIndicatorsResults.SelectedIndex = 0
        Me.TabControlIndicatorsResults.Size = New System.Drawing.Size(567, 329)
        Me.TabControlIndicatorsResults.TabIndex = 23
        '
        'TabPageCompareCulturalSystems
        '
        Me.TabPageCompareCulturalSystems.Controls.Add(Me.ListViewIndicatorsResults)
        Me.TabPageCompareCulturalSystems.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCompareCulturalSystems.Name = "TabPageCompareCulturalSystems"
        Me.TabPageCompareCulturalSystems.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCompareCulturalSystems.Size = New System.Drawing.Size(559, 303)
        Me.TabPageCompareCulturalSystems.TabIndex = 0
        Me.TabPageCompareCulturalSystems.Text = "Comparaisons des systèmes de culture"
        Me.TabPageCompareCulturalSystems.UseVisualStyleBackColor = True
        '
        'TimerRefreshButton
        '
        Me.TimerRefreshButton.Enabled = True
        '
        'ButtonConsultUserModifications
        '
        Me.ButtonConsultUserModifications.BackColor = System.Drawing.Color.Firebrick
        Me.ButtonConsultUserModifications.Image = My.Resources.Resources.icone_danger
        Me.ButtonConsultUserModifications.Location = New System.Drawing.Point(808, 497)
        Me.ButtonConsultUserModifications.Name = "ButtonConsultUserModifications"
        Me.ButtonConsultUserModifications.Size = New System.Drawing.Size(72, 65)
        Me.ButtonConsultUserModifications.TabIndex = 33
        Me.ButtonConsultUserModifications.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTiptiptool.SetToolTip(Me.ButtonConsultUserModifications, "Certains paramètres utilisés lors de cette évaluation ne sont pas validés par l'Talbezo : Consulter la liste de ces paramètres")
        Me.ButtonConsultUserModifications.UseVisualStyleBackColor = False
        Me.ButtonConsultUserModifications.Visible = False
        '
        'ButtonDelCultureSystemRef
        '
        Me.ButtonDelCultureSystemRef.Image = CType(resources.GetObject("ButtonDelCultureSystemRef.Image"), System.Drawing.Image)
        Me.ButtonDelCultureSystemRef.Location = New System.Drawing.Point(842, 28)
        Me.ButtonDelCultureSystemRef.Name = "ButtonDelCultureSystemRef"
        Me.ButtonDelCultureSystemRef.Size = New System.Drawing.Size(32, 32)
        Me.ButtonDelCultureSystemRef.TabIndex = 32
        Me.ToolTiptiptool.SetToolTip(Me.ButtonDelCultureSystemRef, "Supprimer")
        Me.ButtonDelCultureSystemRef.UseVisualStyleBackColor = True
        '
        'ButtonSetNotCultureSystemRef
        '
        Me.ButtonSetNotCultureSystemRef.Image = My.Resources.Resources.emblem_cvs_added
        Me.ButtonSetNotCultureSystemRef.Location = New System.Drawing.Point(504, 74)
        Me.ButtonSetNotCultureSystemRef.Name = "ButtonSetNotCultureSystemRef"
        Me.ButtonSetNotCultureSystemRef.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSetNotCultureSystemRef.TabIndex = 31
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSetNotCultureSystemRef, "Prendre le système de culture comme référence")
        Me.ButtonSetNotCultureSystemRef.UseVisualStyleBackColor = True
        '
        'ButtonReportVisualization
        '
        Me.ButtonReportVisualization.Image = My.Resources.Resources.gnome_searchtool_animation_rest
        Me.ButtonReportVisualization.Location = New System.Drawing.Point(808, 431)
        Me.ButtonReportVisualization.Name = "ButtonReportVisualization"
        Me.ButtonReportVisualization.Size = New System.Drawing.Size(72, 65)
        Me.ButtonReportVisualization.TabIndex = 28
        Me.ToolTiptiptool.SetToolTip(Me.ButtonReportVisualization, "Visualisation Excel : rapport d’évaluation complet - Descriptif des calculs effec" & _
                "tués ")
        Me.ButtonReportVisualization.UseVisualStyleBackColor = True
        '
        'ButtonSetCultureSystemRef
        '
        Me.ButtonSetCultureSystemRef.Image = My.Resources.Resources.emblem_cvs_added4
        Me.ButtonSetCultureSystemRef.Location = New System.Drawing.Point(466, 74)
        Me.ButtonSetCultureSystemRef.Name = "ButtonSetCultureSystemRef"
        Me.ButtonSetCultureSystemRef.Size = New System.Drawing.Size(32, 32)
        Me.ButtonSetCultureSystemRef.TabIndex = 27
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSetCultureSystemRef, "Prendre le système de culture comme référence")
        Me.ButtonSetCultureSystemRef.UseVisualStyleBackColor = True
        '
        'ButtonSaveResults
        '
        Me.ButtonSaveResults.Image = My.Resources.Resources.disks
        Me.ButtonSaveResults.Location = New System.Drawing.Point(808, 299)
        Me.ButtonSaveResults.Name = "ButtonSaveResults"
        Me.ButtonSaveResults.Size = New System.Drawing.Size(72, 65)
        Me.ButtonSaveResults.TabIndex = 26
        Me.ToolTiptiptool.SetToolTip(Me.ButtonSaveResults, "Enregistrer les résultats")
        Me.ButtonSaveResults.UseVisualStyleBackColor = True
        '
        'ButtonImportResults
        '
        Me.ButtonImportResults.Image = My.Resources.Resources._09import
        Me.ButtonImportResults.Location = New System.Drawing.Point(808, 233)
        Me.ButtonImportResults.Name = "ButtonImportResults"
        Me.ButtonImportResults.Size = New System.Drawing.Size(72, 65)
        Me.ButtonImportResults.TabIndex = 25
        Me.ToolTiptiptool.SetToolTip(Me.ButtonImportResults, "importer des résultats préenregistrés")
        Me.ButtonImportResults.UseVisualStyleBackColor = True
        '
        'ButtonDisplayExcelResults
        '
        Me.ButtonDisplayExcelResults.Image = My.Resources.Resources.gnome_mime_application_vnd_ms_excel
        Me.ButtonDisplayExcelResults.Location = New System.Drawing.Point(808, 365)
        Me.ButtonDisplayExcelResults.Name = "ButtonDisplayExcelResults"
        Me.ButtonDisplayExcelResults.Size = New System.Drawing.Size(72, 65)
        Me.ButtonDisplayExcelResults.TabIndex = 24
        Me.ToolTiptiptool.SetToolTip(Me.ButtonDisplayExcelResults, "Exporter les résultats sous Excel")
        Me.ButtonDisplayExcelResults.UseVisualStyleBackColor = True
        '
        'ButtonDelCultureSystemAlternative
        '
        Me.ButtonDelCultureSystemAlternative.Image = CType(resources.GetObject("ButtonDelCultureSystemAlternative.Image"), System.Drawing.Image)
        Me.ButtonDelCultureSystemAlternative.Location = New System.Drawing.Point(842, 150)
        Me.ButtonDelCultureSystemAlternative.Name = "ButtonDelCultureSystemAlternative"
        Me.ButtonDelCultureSystemAlternative.Size = New System.Drawing.Size(32, 32)
        Me.ButtonDelCultureSystemAlternative.TabIndex = 22
        Me.ToolTiptiptool.SetToolTip(Me.ButtonDelCultureSystemAlternative, "Supprimer")
        Me.ButtonDelCultureSystemAlternative.UseVisualStyleBackColor = True
        '
        'ButtonAddCultureSystem
        '
        Me.ButtonAddCultureSystem.Image = My.Resources.Resources.import2
        Me.ButtonAddCultureSystem.Location = New System.Drawing.Point(842, 109)
        Me.ButtonAddCultureSystem.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonAddCultureSystem.Name = "ButtonAddCultureSystem"
        Me.ButtonAddCultureSystem.Size = New System.Drawing.Size(32, 32)
        Me.ButtonAddCultureSystem.TabIndex = 21
        Me.ToolTiptiptool.SetToolTip(Me.ButtonAddCultureSystem, "Charger un système de culture pré-décrit")
        Me.ButtonAddCultureSystem.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(230, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Systèmes de culture alternatifs :"
        '
        'ListViewCultureSystemsAlternative
        '
        Me.ListViewCultureSystemsAlternative.FullRowSelect = True
        Me.ListViewCultureSystemsAlternative.Location = New System.Drawing.Point(233, 109)
        Me.ListViewCultureSystemsAlternative.Name = "ListViewCultureSystemsAlternative"
        Me.ListViewCultureSystemsAlternative.Size = New System.Drawing.Size(606, 73)
        Me.ListViewCultureSystemsAlternative.TabIndex = 29
        Me.ListViewCultureSystemsAlternative.UseCompatibleStateImageBehavior = False
        '
        'ButtonCalculate
        '
        Me.ButtonCalculate.Image = My.Resources.Resources.emblem_special
        Me.ButtonCalculate.Location = New System.Drawing.Point(435, 189)
        Me.ButtonCalculate.Name = "ButtonCalculate"
        Me.ButtonCalculate.Size = New System.Drawing.Size(193, 41)
        Me.ButtonCalculate.TabIndex = 1
        Me.ButtonCalculate.Text = "Evaluer les systèmes de culture"
        Me.ButtonCalculate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonCalculate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(542, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(333, 13)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Ces flèches permettent de déplacer le système de culture sélectionné"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(634, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(227, 24)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Des paramètres rentrés par l'utilisateur ont été utilisés," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Le résultat obtenu n'est pas garant" & _
            "i"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(632, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(235, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Pour les indicateurs surlignés en rouge :"
        '
        'frm_calculate
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(892, 616)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonConsultUserModifications)
        Me.Controls.Add(Me.ButtonDelCultureSystemRef)
        Me.Controls.Add(Me.ButtonSetNotCultureSystemRef)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListViewCultureSystemsAlternative)
        Me.Controls.Add(Me.ButtonReportVisualization)
        Me.Controls.Add(Me.ButtonSetCultureSystemRef)
        Me.Controls.Add(Me.ButtonSaveResults)
        Me.Controls.Add(Me.ButtonImportResults)
        Me.Controls.Add(Me.ButtonDisplayExcelResults)
        Me.Controls.Add(Me.TabControlIndicatorsResults)
        Me.Controls.Add(Me.ButtonDelCultureSystemAlternative)
        Me.Controls.Add(Me.ButtonAddCultureSystem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonCalculate)
        Me.Controls.Add(Me.ListViewCulturalSystemReference)
        Me.Name = "frm_calculate"
        Me.Text = "Calcul"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControlIndicatorsResults.ResumeLayout(False)
        Me.TabPageCompareCulturalSystems.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListViewCulturalSystemReference As System.Windows.Forms.ListView
    Friend WithEvents ButtonCalculate As System.Windows.Forms.Button
    Friend WithEvents ListViewIndicatorsResults As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonDelCultureSystemAlternative As System.Windows.Forms.Button
    Friend WithEvents ButtonAddCultureSystem As System.Windows.Forms.Button
    Friend WithEvents TabControlIndicatorsResults As System.Windows.Forms.TabControl
    Friend WithEvents TabPageCompareCulturalSystems As System.Windows.Forms.TabPage
    Friend WithEvents ButtonDisplayExcelResults As System.Windows.Forms.Button
    Friend WithEvents ButtonImportResults As System.Windows.Forms.Button
    Friend WithEvents ButtonSaveResults As System.Windows.Forms.Button
    Friend WithEvents ButtonSetCultureSystemRef As System.Windows.Forms.Button
    Friend WithEvents TimerRefreshButton As System.Windows.Forms.Timer
    Friend WithEvents ToolTiptiptool As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonReportVisualization As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListViewCultureSystemsAlternative As System.Windows.Forms.ListView
    Friend WithEvents ButtonSetNotCultureSystemRef As System.Windows.Forms.Button
    Friend WithEvents ButtonDelCultureSystemRef As System.Windows.Forms.Button
    Friend WithEvents ButtonConsultUserModifications As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
